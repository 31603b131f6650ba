' Lets the user pick other entities from the dehyari table and copies the current entity's data
' into each one they tick. The current five codes and year id are read from set_data when the form
' is shown. db_show then fills DataGridView2 with candidate rows, and a tick box sits in column 2.
' The paste button checks that at least one row is ticked, then branches on noe: revenue budget
' rows, expense budget rows, or a whole document with its articles, attachment list and attached
' files. On close, the codes saved at Shown are written back into set_data.
Option Compare Text

Imports System.Data.SqlClient

''' <summary>
''' All cross-form state passes through set_data and Form_sanad_ha1a. The five codes plus id_salmali
''' name the source entity, and each ticked grid row names a target entity.
''' </summary>
Public Class Form_entakhab_shand_aCopy


    Dim s1, s2 As String

    ''' <summary>
    ''' The un-suffixed fields are what db_show binds as query parameters to keep the current entity
    ''' out of the candidate list. They are filled from set_data in the Shown handler.
    ''' </summary>
    Public id_salmali As String
    Public code_a As String
    Public code_sh As String
    Public code_b As String
    Public code_da As String
    Public code_dy As String
    ''' <summary>
    ''' The fields ending in "a" are a second snapshot of set_data taken in the Shown handler.
    ''' FormClosing writes them back, so set_data holds the same codes after the form closes as it
    ''' did when it opened.
    ''' </summary>
    Public id_salmalia As String
    Public code_aa As String
    Public code_sha As String
    Public code_ba As String
    Public code_daa As String
    Public code_dya As String

    ''' <summary>
    ''' Picks the copy path in PasteToolStripButton_Click: 1 runs insertdaramad, 2 runs
    ''' insertHazine, 0 runs the document copy, and any other value returns after the tick check
    ''' without writing anything. It is public and starts at 0, so the document copy runs unless the
    ''' opener sets it first.
    ''' </summary>
    Public noe As Integer = 0

    ''' <summary>
    ''' Runs the candidate query and binds the result to DataGridView2 through a DataView sorted on
    ''' code_dy, clearing filters before and after binding. It reads the code_* fields and
    ''' set_data.salmali, so the Shown handler must fill them before calling it.
    ''' </summary>
    Private Sub db_show()
        Dim cmd As New SqlDataAdapter
        Dim myds As New DataSet()

        cmd.SelectCommand = New SqlCommand
        cmd.SelectCommand.Connection = ClsFunction.setcon()
        ' Returns dehyari rows with sabt=1, except the one whose five codes all equal the current
        ' ones. code_dy must appear in a sal_mali row with the same four higher codes and shoro
        ' equal to the year's first day. That sal_mali row's code must also not be used as salmali
        ' by any sanad1 row of noe 1 or 2 for the same five codes. The constant false bit "en"
        ' becomes the tick column.
        cmd.SelectCommand.CommandText = " SELECT code_dy,name_dy,cast( 0 as bit) as en,code_a,code_sh,code_b,code_da   FROM dehyari as a " & _
                                       " where  sabt=1 and not ( code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ) and code_dy in" & _
                                       "(select code_dy  from sal_mali as b  where shoro=@shoro  and a.code_da=code_da and a.code_b=code_b and a.code_sh=code_sh and a.code_a=code_a and code not in( select salmali     from sanad1  where b.code_da=code_da and b.code_b=code_b and b.code_sh=code_sh and b.code_a=code_a  and b.code_dy=code_dy  and (noe=2 or noe=1))       )   "
        ' Appending "" turns a field that is still Nothing into an empty string, so each parameter
        ' always carries a string value.
        cmd.SelectCommand.Parameters.AddWithValue("@code_a", Me.code_a & "")
        cmd.SelectCommand.Parameters.AddWithValue("@code_sh", Me.code_sh & "")
        cmd.SelectCommand.Parameters.AddWithValue("@code_b", Me.code_b & "")
        cmd.SelectCommand.Parameters.AddWithValue("@code_da", Me.code_da & "")
        cmd.SelectCommand.Parameters.AddWithValue("@code_dy", Me.code_dy & "")
        ' The year start is built as text: if set_data.salmali is 1402, @shoro becomes
        ' "1402/01/01" and is compared with sal_mali.shoro as it is stored.
        cmd.SelectCommand.Parameters.AddWithValue("@shoro", set_data.salmali.ToString & "/01/01")

        cmd.SelectCommand.CommandType = CommandType.Text
        ' Fill runs the select and loads the rows into a table named hasab_moein, which the
        ' DataView below reads by that name.
        cmd.Fill(myds, "hasab_moein")

        ' Dropping any filter condition left from an earlier load stops it from hiding rows of the
        ' new result.
        Me.DataGridView2.RootTable.FilterCondition = Nothing

        ' Clears the text typed into the filter row. If any index is past the grid's last column,
        ' the exception is swallowed and the cells after that index keep their values.
        Try
            Me.DataGridView2.FilterRow.Cells(0).Value = ""
            Me.DataGridView2.FilterRow.Cells(1).Value = ""
            Me.DataGridView2.FilterRow.Cells(2).Value = ""
            Me.DataGridView2.FilterRow.Cells(3).Value = ""
            Me.DataGridView2.FilterRow.Cells(4).Value = ""
            Me.DataGridView2.FilterRow.Cells(5).Value = ""
            Me.DataGridView2.FilterRow.Cells(6).Value = ""
            Me.DataGridView2.FilterRow.Cells(7).Value = ""
            Me.DataGridView2.FilterRow.Cells(8).Value = ""
            Me.DataGridView2.FilterRow.Cells(9).Value = ""
            Me.DataGridView2.FilterRow.Cells(10).Value = ""
            Me.DataGridView2.FilterRow.Cells(11).Value = ""

        Catch ex As Exception
        End Try
        ' If unbinding throws, db_show returns here, and the new result is never bound.
        Try
            Me.DataGridView2.DataSource = Nothing

        Catch ex As Exception
            Exit Sub
        End Try
        Me.DataGridView2.DataSource = Nothing
        ' The DataView wraps the filled table, so the grid shows the rows ordered by code_dy at
        ' first.
        Dim dataView As DataView = New DataView(myds.Tables("hasab_moein"))
        dataView.Sort = "code_dy"
        Me.DataGridView2.DataSource = dataView
        ' These indexes are relied on elsewhere. insertHazine, insertdaramad and the paste handler
        ' read cell 0 as code_dy, cell 2 as the tick, and cells 3 to 6 as code_a, code_sh, code_b
        ' and code_da. Reordering the mapping would send data to the wrong entity.
        Me.DataGridView2.RootTable.Columns(0).DataMember = "code_dy"
        Me.DataGridView2.RootTable.Columns(1).DataMember = "name_dy"
        Me.DataGridView2.RootTable.Columns(2).DataMember = "en"
        Me.DataGridView2.RootTable.Columns(3).DataMember = "code_a"
        Me.DataGridView2.RootTable.Columns(4).DataMember = "code_sh"
        Me.DataGridView2.RootTable.Columns(5).DataMember = "code_b"
        Me.DataGridView2.RootTable.Columns(6).DataMember = "code_da"
        ' Only the local reference is released. The DataView still holds the filled table, so the
        ' grid keeps its rows.
        myds = Nothing
        Try
            Me.DataGridView2.Focus()
            Me.DataGridView2.Row = -2
            ' Places the current column on the tick column so the keyboard starts there. Any
            ' failure in this positioning is ignored.
            Me.DataGridView2.CurrentColumn = Me.DataGridView2.RootTable.Columns(2)

        Catch ex As Exception
        End Try
        ' Removing the grid's own sort keys leaves the DataView's code_dy sort as the visible
        ' order.
        Me.DataGridView2.RootTable.SortKeys.Clear()
        ' Cleared again after binding, because setting DataSource can leave a filter condition
        ' from the previous layout.
        DataGridView2.RootTable.FilterCondition = Nothing


        ' Second pass over the filter cells after binding. It covers indexes 0 to 9, and an
        ' out-of-range index stops it the same way as the first pass.
        Try
            Me.DataGridView2.FilterRow.Cells(0).Value = ""
            Me.DataGridView2.FilterRow.Cells(1).Value = ""
            Me.DataGridView2.FilterRow.Cells(2).Value = ""
            Me.DataGridView2.FilterRow.Cells(3).Value = ""
            Me.DataGridView2.FilterRow.Cells(4).Value = ""
            Me.DataGridView2.FilterRow.Cells(5).Value = ""
            Me.DataGridView2.FilterRow.Cells(6).Value = ""
            Me.DataGridView2.FilterRow.Cells(7).Value = ""
            Me.DataGridView2.FilterRow.Cells(8).Value = ""
            Me.DataGridView2.FilterRow.Cells(9).Value = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restores the codes saved at Shown into set_data. This also runs when insertHazine,
    ''' insertdaramad or the paste handler call Close after a copy, so any changes made to set_data
    ''' while the form was open are undone.
    ''' </summary>
    Private Sub Form_entakhab_shand_a_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        set_data.code_a = code_aa
        set_data.code_sh = code_sha
        set_data.code_b = code_ba
        set_data.code_da = code_daa
        set_data.code_dy = code_dya
        set_data.id_salmali = id_salmalia

    End Sub
    ''' <summary>
    ''' Pressing Escape closes the form, which runs the FormClosing restore.
    ''' </summary>
    Private Sub Form_entakhab_shand_a_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()

        End If

    End Sub


    ''' <summary>
    ''' Unticks the select-all box at load. Setting Checked in code raises CheckedChanged, not
    ''' Click, so the grid's tick column is not changed here.
    ''' </summary>
    Private Sub Form_entakhab_shand_a_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBox1.Checked = False

    End Sub

    ''' <summary>
    ''' Copies set_data into both field sets and then calls db_show. The copy must come first,
    ''' because db_show reads code_a through code_dy as query parameters.
    ''' </summary>
    Private Sub e_p_moein_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        id_salmali = set_data.id_salmali
        code_aa = set_data.code_a
        code_sha = set_data.code_sh
        code_ba = set_data.code_b
        code_daa = set_data.code_da
        code_dya = set_data.code_dy
        id_salmalia = set_data.id_salmali
        db_show()
        Dim style As DataGridViewCellStyle = New DataGridViewCellStyle()
        style.Alignment = DataGridViewContentAlignment.BottomRight

        Dim btnColumn1 As New DataGridViewCellStyle
        btnColumn1.BackColor = Color.WhiteSmoke

        Dim dgvCellStyle1 As New DataGridViewCellStyle()
        dgvCellStyle1.Format = "c"
        dgvCellStyle1.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Gives keyboard focus to the grid once the form is visible.
        Me.ActiveControl = Me.DataGridView2

    End Sub

    ''' <summary>
    ''' Closes without copying, and the FormClosing handler still restores set_data.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()


    End Sub
    ''' <summary>
    ''' Copies the source entity's expense budget lines for the year into every ticked entity. Data
    ''' goes into budje_pishnahadi_hazinejari and then budje_pishnahadi_hazinejariE. For each table,
    ''' missing lines are inserted first, then the amount columns of all target lines are
    ''' overwritten from the matching source lines.
    ''' </summary>
    Sub insertHazine()


        ' Choosing No leaves the database untouched. Any other answer continues the copy.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید بودجه فوق در دهیاری های انتخابی کپی شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub

        ' Every grid row is visited, and only rows whose tick cell (column 2) equals True are
        ' copied.
        For i As Integer = 0 To Me.DataGridView2.RowCount - 1
            If Me.DataGridView2.GetRow(i).Cells(2).Value = True Then
                Dim id_sal As Integer = 0

                ' Finds the target's year id: the sal_mali code for the ticked row's five codes
                ' and the same year start as db_show. The result passes through ToString, Trim and
                ' Val, so blank or non-numeric text gives id_sal = 0.
                id_sal = Val(Trim(objDbfunctions.FunQry("select  code from sal_mali where shoro='" & set_data.salmali & "/01/01' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "' ", ClsFunction.DataType.Int64).ToString))

                ' Inserts each source line (salmali = set_data.id_salmali with the source's five
                ' codes) under the target's id_sal and codes. The four previous-year columns are
                ' set to 0 and the other values are copied. The NOT IN test skips lines whose
                ' code_g, code_k, code_m, code_t and code_t2 already exist for the target. For
                ' example, with source lines t2 = 5 and 6 and a target that already has 5, only 6
                ' is inserted, so running the copy again adds no duplicates.
                objDbfunctions.FunQry(" insert into budje_pishnahadi_hazinejari " & _
                                     "select  " & id_sal.ToString & " as salmali,code_g,code_k,code_m,code_t,code_t2,'" & _
                                      (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  as code_a,'" & _
                                    (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "'  as code_sh,'" & _
                                    (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "'  as code_b,'" & _
                                    (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "'  as code_da,'" & _
                                    (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  as code_dy,0 as  tadad_g_salmagabl,0 as mab_g_salmagabl, 0 as tadad_mosavab_salgab,0 as  mab_mosavab_salgabl, tadad_pishnadi,  mab_pishnadi, tadad_mosavab, mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p, DateSabt,Mab1,Mab2" & _
                                    " from  budje_pishnahadi_hazinejari as a where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_t2 not in(select code_t2  from budje_pishnahadi_hazinejari where  a.code_g=code_g and a.code_k=code_k and a.code_m=code_m and a.code_t=code_t and a.code_t2=code_t2 and  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "' ) ", ClsFunction.DataType.DataTable)

                ' Overwrites mab_pishnadi on every target line of that year with the source line
                ' that has the same five account codes. isnull gives 0 for a NULL source amount,
                ' but a target line with no matching source line gets NULL. The subquery must
                ' return at most one row per key, or SQL Server rejects the update.
                objDbfunctions.FunQry(" update  budje_pishnahadi_hazinejari  set mab_pishnadi=( select isnull( mab_pishnadi,0)  from budje_pishnahadi_hazinejari as a where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and    budje_pishnahadi_hazinejari.code_g=code_g and budje_pishnahadi_hazinejari.code_k=code_k and budje_pishnahadi_hazinejari.code_m=code_m and budje_pishnahadi_hazinejari.code_t=code_t and budje_pishnahadi_hazinejari.code_t2=code_t2  )     where  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  ", ClsFunction.DataType.DataTable)

                ' Same overwrite for mab_mosavab. Together these four updates bring older target
                ' lines up to the source amounts, which the insert above skipped. The tadad_
                ' counts of those lines are not refreshed.
                objDbfunctions.FunQry(" update  budje_pishnahadi_hazinejari  set mab_mosavab=( select isnull( mab_mosavab,0)  from budje_pishnahadi_hazinejari as a where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and    budje_pishnahadi_hazinejari.code_g=code_g and budje_pishnahadi_hazinejari.code_k=code_k and budje_pishnahadi_hazinejari.code_m=code_m and budje_pishnahadi_hazinejari.code_t=code_t and budje_pishnahadi_hazinejari.code_t2=code_t2  )     where  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  ", ClsFunction.DataType.DataTable)

                ' Same overwrite for mab_motamem, matched on the same five account codes and
                ' source entity.
                objDbfunctions.FunQry(" update  budje_pishnahadi_hazinejari  set mab_motamem=( select isnull(mab_motamem,0)  from budje_pishnahadi_hazinejari as a where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and    budje_pishnahadi_hazinejari.code_g=code_g and budje_pishnahadi_hazinejari.code_k=code_k and budje_pishnahadi_hazinejari.code_m=code_m and budje_pishnahadi_hazinejari.code_t=code_t and budje_pishnahadi_hazinejari.code_t2=code_t2  )     where  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  ", ClsFunction.DataType.DataTable)

                ' Same overwrite for mab_motamem_p. This is the last amount column copied into
                ' budje_pishnahadi_hazinejari.
                objDbfunctions.FunQry(" update  budje_pishnahadi_hazinejari  set mab_motamem_p=( select isnull( mab_motamem_p,0)  from budje_pishnahadi_hazinejari as a where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and    budje_pishnahadi_hazinejari.code_g=code_g and budje_pishnahadi_hazinejari.code_k=code_k and budje_pishnahadi_hazinejari.code_m=code_m and budje_pishnahadi_hazinejari.code_t=code_t and budje_pishnahadi_hazinejari.code_t2=code_t2  )     where  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  ", ClsFunction.DataType.DataTable)

                ' Same insert pattern for budje_pishnahadi_hazinejariE. The copied columns also
                ' include code_gv, code_zv and code_m1 to code_m3. The NOT IN test matches all ten
                ' codes, so a line is skipped only when every one of them already exists for the
                ' target. Mab1 and Mab2 are not part of this table's column list.
                objDbfunctions.FunQry(" insert into budje_pishnahadi_hazinejariE " & _
                                   "select  " & id_sal.ToString & " as salmali,code_g,code_k,code_m,code_t,code_t2,'" & _
                                    (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  as code_a,'" & _
                                  (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "'  as code_sh,'" & _
                                  (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "'  as code_b,'" & _
                                  (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "'  as code_da,'" & _
                                  (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  as code_dy,0 as  tadad_g_salmagabl, 0 as mab_g_salmagabl, 0 as tadad_mosavab_salgab,0 as  mab_mosavab_salgabl, tadad_pishnadi,  mab_pishnadi, tadad_mosavab, mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p, DateSabt, code_gv, code_zv, code_m1, code_m2, code_m3 from  budje_pishnahadi_hazinejariE as a where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_t2 not in(select code_t2  from budje_pishnahadi_hazinejariE where  a.code_gv=code_gv and a.code_zv=code_zv and a.code_m1=code_m1 and a.code_m2=code_m2 and a.code_m3=code_m3 and   a.code_g=code_g and a.code_k=code_k and a.code_m=code_m and a.code_t=code_t and a.code_t2=code_t2 and   salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "' ) ", ClsFunction.DataType.DataTable)

                ' Overwrites mab_pishnadi on the target's E lines. Matching uses all ten codes, so
                ' a target line whose extra codes differ from every source line gets NULL.
                objDbfunctions.FunQry(" update  budje_pishnahadi_hazinejariE  set mab_pishnadi=( select isnull( mab_pishnadi,0)  from budje_pishnahadi_hazinejariE as a where  budje_pishnahadi_hazinejariE.code_gv=code_gv and budje_pishnahadi_hazinejariE.code_zv=code_zv and budje_pishnahadi_hazinejariE.code_m1=code_m1 and budje_pishnahadi_hazinejariE.code_m2=code_m2   and budje_pishnahadi_hazinejariE.code_m3=code_m3 and  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and    budje_pishnahadi_hazinejariE.code_g=code_g and budje_pishnahadi_hazinejariE.code_k=code_k and budje_pishnahadi_hazinejariE.code_m=code_m and budje_pishnahadi_hazinejariE.code_t=code_t and budje_pishnahadi_hazinejariE.code_t2=code_t2  )     where  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  ", ClsFunction.DataType.DataTable)

                ' Same ten-code overwrite for mab_mosavab in the E table.
                objDbfunctions.FunQry(" update  budje_pishnahadi_hazinejariE  set mab_mosavab=( select isnull( mab_mosavab,0)  from budje_pishnahadi_hazinejariE as a where  budje_pishnahadi_hazinejariE.code_gv=code_gv and budje_pishnahadi_hazinejariE.code_zv=code_zv and budje_pishnahadi_hazinejariE.code_m1=code_m1 and budje_pishnahadi_hazinejariE.code_m2=code_m2   and budje_pishnahadi_hazinejariE.code_m3=code_m3 and  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and    budje_pishnahadi_hazinejariE.code_g=code_g and budje_pishnahadi_hazinejariE.code_k=code_k and budje_pishnahadi_hazinejariE.code_m=code_m and budje_pishnahadi_hazinejariE.code_t=code_t and budje_pishnahadi_hazinejariE.code_t2=code_t2  )     where  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  ", ClsFunction.DataType.DataTable)

                ' Same ten-code overwrite for mab_motamem in the E table.
                objDbfunctions.FunQry(" update  budje_pishnahadi_hazinejariE  set mab_motamem=( select isnull( mab_motamem,0)  from budje_pishnahadi_hazinejariE as a where  budje_pishnahadi_hazinejariE.code_gv=code_gv and budje_pishnahadi_hazinejariE.code_zv=code_zv and budje_pishnahadi_hazinejariE.code_m1=code_m1 and budje_pishnahadi_hazinejariE.code_m2=code_m2  and budje_pishnahadi_hazinejariE.code_m3=code_m3  and  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and    budje_pishnahadi_hazinejariE.code_g=code_g and budje_pishnahadi_hazinejariE.code_k=code_k and budje_pishnahadi_hazinejariE.code_m=code_m and budje_pishnahadi_hazinejariE.code_t=code_t and budje_pishnahadi_hazinejariE.code_t2=code_t2  )    where  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  ", ClsFunction.DataType.DataTable)

                ' Same ten-code overwrite for mab_motamem_p. This finishes the work for this
                ' ticked row.
                objDbfunctions.FunQry(" update  budje_pishnahadi_hazinejariE  set mab_motamem_p=( select isnull( mab_motamem_p,0)  from budje_pishnahadi_hazinejariE as a where  budje_pishnahadi_hazinejariE.code_gv=code_gv and budje_pishnahadi_hazinejariE.code_zv=code_zv and budje_pishnahadi_hazinejariE.code_m1=code_m1 and budje_pishnahadi_hazinejariE.code_m2=code_m2  and budje_pishnahadi_hazinejariE.code_m3=code_m3  and   salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and    budje_pishnahadi_hazinejariE.code_g=code_g and budje_pishnahadi_hazinejariE.code_k=code_k and budje_pishnahadi_hazinejariE.code_m=code_m and budje_pishnahadi_hazinejariE.code_t=code_t and budje_pishnahadi_hazinejariE.code_t2=code_t2  )     where  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  ", ClsFunction.DataType.DataTable)


            End If
        Next
        ' Reports success after the loop and closes the form, which triggers the FormClosing
        ' restore. The message appears once, however many rows were ticked.
        Pmsgbox.ShowMessage(1, "بودجه فوق در دهیاری های انتخابی ایجاد شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Close()



    End Sub
    ''' <summary>
    ''' Revenue-budget counterpart of insertHazine, working on the single table
    ''' budje_pishnahadi_daramad. Missing lines are inserted for each ticked entity, then four
    ''' amount columns of all its lines for the year are overwritten from the source.
    ''' </summary>
    Sub insertdaramad()
        ' Choosing No stops the copy before any write.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید بودجه فوق در دهیاری های انتخابی کپی شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
        For i As Integer = 0 To Me.DataGridView2.RowCount - 1
            If Me.DataGridView2.GetRow(i).Cells(2).Value = True Then
                Dim id_sal As Integer = 0

                ' Target year id, worked out as in insertHazine. Blank or non-numeric text from
                ' the lookup gives 0.
                id_sal = Val(Trim(objDbfunctions.FunQry("select  code from sal_mali where shoro='" & set_data.salmali & "/01/01' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "' ", ClsFunction.DataType.Int64).ToString))


                ' Copies source lines under the target's id_sal and codes. The four mab_p_v_ and
                ' mab_p_b_ columns are set to 0, and mab_boje_p, sahm_jari, the m, motamem and
                ' motamem_p pairs, DateSabt and MR5 are copied. Lines whose five account codes
                ' already exist for the target are skipped.
                objDbfunctions.FunQry(" insert into budje_pishnahadi_daramad " & _
                                       "select " & id_sal.ToString & " as salmali,code_g,code_k,code_m,code_t,code_t2,0 as mab_p_v_g_dore_gabl,0 as  mab_p_b_m_dore_gabl, 0 as mab_p_v_g_sa_mabna_baravord,0 as  mab_p_v_g_noh_mabna_baravord, mab_boje_p, sahm_jari, '" & _
                                         (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  as code_a,'" & _
                                       (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "'  as code_sh,'" & _
                                       (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "'  as code_b,'" & _
                                       (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "'  as code_da,'" & _
                                       (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  as code_dy, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem, mab_boje_motamem_p, sahm_jarie_motamem_p, DateSabt, MR5  from  budje_pishnahadi_daramad as a where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code_t2 not in(select code_t2  from budje_pishnahadi_daramad where  a.code_g=code_g and a.code_k=code_k and a.code_m=code_m and a.code_t=code_t and a.code_t2=code_t2  and salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "' ) ", ClsFunction.DataType.DataTable)

                ' Overwrites mab_boje_p on all target lines from the source line with the same
                ' five account codes. A target line with no match gets NULL.
                objDbfunctions.FunQry(" update  budje_pishnahadi_daramad  set mab_boje_p=( select isnull( mab_boje_p,0)  from budje_pishnahadi_daramad as a where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and    budje_pishnahadi_daramad.code_g=code_g and budje_pishnahadi_daramad.code_k=code_k and budje_pishnahadi_daramad.code_m=code_m and budje_pishnahadi_daramad.code_t=code_t and budje_pishnahadi_daramad.code_t2=code_t2  )    where  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  ", ClsFunction.DataType.DataTable)

                ' Same overwrite for mab_boje_m. The sahm_ columns of lines that already existed
                ' are not refreshed by any of these updates.
                objDbfunctions.FunQry(" update  budje_pishnahadi_daramad  set mab_boje_m=( select isnull( mab_boje_m,0)   from budje_pishnahadi_daramad as a where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and    budje_pishnahadi_daramad.code_g=code_g and budje_pishnahadi_daramad.code_k=code_k and budje_pishnahadi_daramad.code_m=code_m and budje_pishnahadi_daramad.code_t=code_t and budje_pishnahadi_daramad.code_t2=code_t2  )    where  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  ", ClsFunction.DataType.DataTable)

                ' Same overwrite for mab_boje_motamem.
                objDbfunctions.FunQry(" update  budje_pishnahadi_daramad  set mab_boje_motamem=( select isnull(  mab_boje_motamem,0)   from budje_pishnahadi_daramad as a where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and    budje_pishnahadi_daramad.code_g=code_g and budje_pishnahadi_daramad.code_k=code_k and budje_pishnahadi_daramad.code_m=code_m and budje_pishnahadi_daramad.code_t=code_t and budje_pishnahadi_daramad.code_t2=code_t2  )     where  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  ", ClsFunction.DataType.DataTable)

                ' Same overwrite for mab_boje_motamem_p, the last revenue amount column copied.
                objDbfunctions.FunQry(" update  budje_pishnahadi_daramad  set mab_boje_motamem_p=( select isnull(  mab_boje_motamem_p,0)   from budje_pishnahadi_daramad as a where  salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and    budje_pishnahadi_daramad.code_g=code_g and budje_pishnahadi_daramad.code_k=code_k and budje_pishnahadi_daramad.code_m=code_m and budje_pishnahadi_daramad.code_t=code_t and budje_pishnahadi_daramad.code_t2=code_t2  )   where  salmali='" & id_sal.ToString & "' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "'  ", ClsFunction.DataType.DataTable)
            End If
        Next
        ' One success message after all ticked rows, then Close, which restores set_data.
        Pmsgbox.ShowMessage(1, "بودجه فوق در دهیاری های انتخابی ایجاد شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Close()
    End Sub


    ''' <summary>
    ''' Entry point for every copy. It refuses an empty grid or a grid with no ticked row, then runs
    ''' the path chosen by noe. For noe 0 it copies the document shown on Form_sanad_ha1a into each
    ''' ticked entity as a new sanad1 header, its sanad2 articles, its sanadmadarekpayvast rows and
    ''' its zamayem rows.
    ''' </summary>
    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click


        ' Becomes True once a ticked row is found and decides whether the "nothing selected"
        ' message is shown.
        Dim control As Boolean = False
        Try
            ' Same grid positioning as in db_show, done before the tick values are read. Any
            ' failure here is ignored.
            Me.DataGridView2.Focus()
            Me.DataGridView2.Row = -2
            Me.DataGridView2.CurrentColumn = Me.DataGridView2.RootTable.Columns(2)

        Catch ex As Exception
        End Try

        ' An empty grid has no target, so the user is told nothing is selected and nothing is
        ' written.
        If Me.DataGridView2.RowCount < 1 Then
            Pmsgbox.ShowMessage(1, "دهیاری مورد نظر انتخاب نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The scan ends at the first ticked row, because one is enough to go on.
        For i As Integer = 0 To Me.DataGridView2.RowCount - 1
            If Me.DataGridView2.GetRow(i).Cells(2).Value = True Then
                control = True
                Exit For
            End If
        Next
        If control = False Then
            Pmsgbox.ShowMessage(1, "دهیاری مورد نظر انتخاب نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If


        ' Budget copies return straight after their own routine, so the document-copy code below
        ' only runs when noe is 0.
        If noe = 1 Then
            insertdaramad()

            Exit Sub
        ElseIf noe = 2 Then
            insertHazine()
            Exit Sub
        ElseIf noe <> 0 Then
            Exit Sub
        End If

        ' Confirmation for the document copy. Choosing No returns before any query runs.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید سند فوق در دهیاری های انتخابی ایجاد شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub

        Dim tblmadarek As New DataTable
        ' Loads the source document's attachment list once, before the loop. The document number
        ' is Val of Form_sanad_ha1a.TextBox1, scoped to the current year id and five codes. The
        ' same rows are reused for every target.
        tblmadarek = objDbfunctions.FunQry(" SELECT * FROM  sanadmadarekpayvast  where code_s='" & Val(Form_sanad_ha1a.TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        For i As Integer = 0 To Me.DataGridView2.RowCount - 1
            If Me.DataGridView2.GetRow(i).Cells(2).Value = True Then
                Dim id_sal As Integer = 0
                ' Target year id, worked out as in the budget copies. Blank or non-numeric text
                ' gives 0.
                id_sal = Val(Trim(objDbfunctions.FunQry("select  code from sal_mali where shoro='" & set_data.salmali & "/01/01' and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "' ", ClsFunction.DataType.Int64).ToString))

                ' New document number for the target year: the highest existing code_s plus 1.
                ' With a maximum of 57 the copy gets 58. If the returned text is blank, Val gives
                ' 0 and the copy gets 1.
                Dim codesanadEN As Integer = Val(Trim(objDbfunctions.FunQry("select max (code_s) from sanad1 where salmali=" & id_sal.ToString & " and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "' ", ClsFunction.DataType.Int64).ToString)) + 1

                'sanad1
                Dim cmdSanad As New System.Data.SqlClient.SqlCommand
                ' Each command gets its connection from ClsFunction.setcon(), and ExecuteNonQuery
                ' needs an open one, so this relies on setcon returning an open connection.
                cmdSanad.Connection = ClsFunction.setcon()
                ' The header takes its date, description, taraz flag and the three totals from the
                ' open source form. sabt_m and sabt_g are set to False and noe and code_sal to 0,
                ' whatever the source held.
                cmdSanad.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,noe,sum_bad,sum_bas,ekhtalaf,code_sal,code_a,code_sh,code_b,code_da,code_dy,Creator)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@noe,@sum_bad,@sum_bas,@ekhtalaf,@code_sal,@code_a,@code_sh,@code_b,@code_da,@code_dy,@Creator)"
                cmdSanad.Parameters.AddWithValue("@salmali", id_sal)
                cmdSanad.Parameters.AddWithValue("@code_s", codesanadEN)
                cmdSanad.Parameters.AddWithValue("@date_s", Trim(Form_sanad_ha1a.TextBox2.Text))
                cmdSanad.Parameters.AddWithValue("@sharh", Form_sanad_ha1a.TextBox3.Text)
                cmdSanad.Parameters.AddWithValue("@taraz", Form_sanad_ha1a.CheckBox1.Checked)
                cmdSanad.Parameters.AddWithValue("@sabt_m", False)
                cmdSanad.Parameters.AddWithValue("@sabt_g", False)
                cmdSanad.Parameters.AddWithValue("@noe", 0)
                ' The totals are stored as formatted text, so commas are removed before CDec.
                ' "1,250,000" becomes 1250000, and empty or non-numeric text makes CDec throw.
                cmdSanad.Parameters.AddWithValue("@sum_bad", CDec(Replace(Form_sanad_ha1a.TextBox5.Text, ",", "")))
                cmdSanad.Parameters.AddWithValue("@sum_bas", CDec(Replace(Form_sanad_ha1a.TextBox4.Text, ",", "")))
                cmdSanad.Parameters.AddWithValue("@ekhtalaf", CDec(Replace(Form_sanad_ha1a.TextBox11.Text, ",", "")))
                cmdSanad.Parameters.AddWithValue("@code_sal", 0)
                cmdSanad.Parameters.AddWithValue("@code_a", (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString)
                cmdSanad.Parameters.AddWithValue("@code_sh", (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString)
                cmdSanad.Parameters.AddWithValue("@code_b", (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString)
                cmdSanad.Parameters.AddWithValue("@code_da", (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString)
                cmdSanad.Parameters.AddWithValue("@code_dy", (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString)
                ' Records the current user's name, with "" in place of Nothing.
                cmdSanad.Parameters.AddWithValue("@Creator", set_data.name_karbar & "")
                cmdSanad.ExecuteNonQuery()
                'finish Sanad1
                'sanad2

                For j As Integer = 0 To Form_sanad_ha1a.DataGridView1.Rows.Count - 1

                    ' For each article row of the source form, finds the matching
                    ' serch_hasab_vabaste row in the target year. It matches code_g, code_k,
                    ' code_m and code_t from cells 8 to 11, code_t2 from cell 16, code_groh from
                    ' 14 and code_zirgroh from 15, plus the target's five codes.
                    Dim tblhes_vab As New DataTable
                    tblhes_vab = objDbfunctions.FunQry("select code_h,code_hv,code_g,code_k,code_m,code_t,code_t2,code_groh,code_zirgroh from serch_hasab_vabaste where salmali=" & id_sal.ToString & " and code_g='" & Form_sanad_ha1a.DataGridView1.Rows(j).Cells(8).Value.ToString & "'   and code_k='" & Form_sanad_ha1a.DataGridView1.Rows(j).Cells(9).Value.ToString & "'   and code_m='" & Form_sanad_ha1a.DataGridView1.Rows(j).Cells(10).Value.ToString & "'  and code_t='" & Form_sanad_ha1a.DataGridView1.Rows(j).Cells(11).Value.ToString & "'  and code_t2='" & Form_sanad_ha1a.DataGridView1.Rows(j).Cells(16).Value.ToString & "'   and code_groh='" & Form_sanad_ha1a.DataGridView1.Rows(j).Cells(14).Value.ToString & "'  and code_zirgroh='" & Form_sanad_ha1a.DataGridView1.Rows(j).Cells(15).Value.ToString & "'    and code_a='" & (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString & "'  and code_sh='" & (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString & "' and code_b='" & (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString & "' and code_da='" & (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString & "' and code_dy='" & (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString & "' ", ClsFunction.DataType.DataTable)


                    Dim cmdHas_vab As New System.Data.SqlClient.SqlCommand
                    cmdHas_vab.Connection = ClsFunction.setcon()
                    ' Inserts one article per source row under the new document number. The r
                    ' column numbers them from 1 (j + 1), and shomare and sh_fish are 0.
                    cmdHas_vab.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,shomare,code_a,code_sh,code_b,code_da,code_dy,sh_fish,code_t2,code_goroh,code_zirgoroh)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sh_fish,@code_t2,@code_goroh,@code_zirgoroh)"
                    cmdHas_vab.Parameters.AddWithValue("@salmali", id_sal)
                    cmdHas_vab.Parameters.AddWithValue("@code_s", codesanadEN)
                    cmdHas_vab.Parameters.AddWithValue("@r", j + 1)
                    ' When a match exists, account codes come from its first row. The item indexes
                    ' follow the select order: 0 code_h, 1 code_hv, 2 to 5 code_g to code_t, 6
                    ' code_t2, 7 code_groh, 8 code_zirgroh.
                    If tblhes_vab.Rows.Count > 0 Then
                        cmdHas_vab.Parameters.AddWithValue("@code_h", Trim(tblhes_vab.Rows(0).Item(0).ToString))
                        cmdHas_vab.Parameters.AddWithValue("@code_g", Val(tblhes_vab.Rows(0).Item(2).ToString))
                        cmdHas_vab.Parameters.AddWithValue("@code_k", Val(tblhes_vab.Rows(0).Item(3).ToString))
                        cmdHas_vab.Parameters.AddWithValue("@code_m", Val(tblhes_vab.Rows(0).Item(4).ToString))
                        cmdHas_vab.Parameters.AddWithValue("@code_t", Val(tblhes_vab.Rows(0).Item(5).ToString))
                        ' code_mh joins the trimmed group and subgroup texts and then runs Val.
                        ' "12" and "05" give "1205", which becomes 1205.
                        cmdHas_vab.Parameters.AddWithValue("@code_mh", Val((tblhes_vab.Rows(0).Item(7).ToString).Trim & (tblhes_vab.Rows(0).Item(8).ToString).Trim))
                        cmdHas_vab.Parameters.AddWithValue("@sharh_articl", Form_sanad_ha1a.DataGridView1.Rows(j).Cells(4).Value.ToString.Trim)
                        cmdHas_vab.Parameters.AddWithValue("@mab_bad", Val(Form_sanad_ha1a.DataGridView1.Rows(j).Cells(5).Value.ToString))
                        cmdHas_vab.Parameters.AddWithValue("@mab_bas", Val(Form_sanad_ha1a.DataGridView1.Rows(j).Cells(6).Value.ToString))
                        ' code_h_m takes the matched row's code_hv (item 1).
                        cmdHas_vab.Parameters.AddWithValue("@code_h_m", Trim(tblhes_vab.Rows(0).Item(1).ToString))
                        cmdHas_vab.Parameters.AddWithValue("@shomare", 0)
                        cmdHas_vab.Parameters.AddWithValue("@code_a", (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString)
                        cmdHas_vab.Parameters.AddWithValue("@code_sh", (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString)
                        cmdHas_vab.Parameters.AddWithValue("@code_b", (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString)
                        cmdHas_vab.Parameters.AddWithValue("@code_da", (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString)
                        cmdHas_vab.Parameters.AddWithValue("@code_dy", (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString)
                        cmdHas_vab.Parameters.AddWithValue("@sh_fish", 0)
                        cmdHas_vab.Parameters.AddWithValue("@code_t2", Val(tblhes_vab.Rows(0).Item(6).ToString))
                        cmdHas_vab.Parameters.AddWithValue("@code_goroh", Val(tblhes_vab.Rows(0).Item(7).ToString))
                        cmdHas_vab.Parameters.AddWithValue("@code_zirgoroh", Val(tblhes_vab.Rows(0).Item(8).ToString))
                    Else
                        ' With no match, the article is still inserted, with blank or zero account
                        ' codes but the source description and amounts. The article count and the
                        ' header totals then still equal the source's.
                        cmdHas_vab.Parameters.AddWithValue("@code_h", "")
                        cmdHas_vab.Parameters.AddWithValue("@code_g", 0)
                        cmdHas_vab.Parameters.AddWithValue("@code_k", 0)
                        cmdHas_vab.Parameters.AddWithValue("@code_m", 0)
                        cmdHas_vab.Parameters.AddWithValue("@code_t", 0)
                        cmdHas_vab.Parameters.AddWithValue("@code_mh", 0)
                        cmdHas_vab.Parameters.AddWithValue("@sharh_articl", Form_sanad_ha1a.DataGridView1.Rows(j).Cells(4).Value.ToString.Trim)
                        cmdHas_vab.Parameters.AddWithValue("@mab_bad", Val(Form_sanad_ha1a.DataGridView1.Rows(j).Cells(5).Value.ToString))
                        cmdHas_vab.Parameters.AddWithValue("@mab_bas", Val(Form_sanad_ha1a.DataGridView1.Rows(j).Cells(6).Value.ToString))
                        cmdHas_vab.Parameters.AddWithValue("@code_h_m", "")
                        cmdHas_vab.Parameters.AddWithValue("@shomare", 0)
                        cmdHas_vab.Parameters.AddWithValue("@code_a", (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString)
                        cmdHas_vab.Parameters.AddWithValue("@code_sh", (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString)
                        cmdHas_vab.Parameters.AddWithValue("@code_b", (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString)
                        cmdHas_vab.Parameters.AddWithValue("@code_da", (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString)
                        cmdHas_vab.Parameters.AddWithValue("@code_dy", (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString)
                        cmdHas_vab.Parameters.AddWithValue("@sh_fish", 0)
                        cmdHas_vab.Parameters.AddWithValue("@code_t2", 0)
                        cmdHas_vab.Parameters.AddWithValue("@code_goroh", 0)
                        cmdHas_vab.Parameters.AddWithValue("@code_zirgoroh", 0)
                    End If
                    ' One insert per source article. Nothing groups the inserts of one target
                    ' together.
                    cmdHas_vab.ExecuteNonQuery()
                Next
                ' finish sanad2
                ' start sanadmadarek
                If tblmadarek.Rows.Count > 0 Then
                    ' Copies every attachment-list row with its original r and Sharh, placed under
                    ' the target's year id, codes and new document number.
                    For j As Integer = 0 To tblmadarek.Rows.Count - 1
                        Dim cmdMadarek As New System.Data.SqlClient.SqlCommand
                        cmdMadarek.Connection = ClsFunction.setcon()
                        cmdMadarek.CommandText = "insert into sanadmadarekpayvast(salmali,code_s,r,Sharh,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@r,@Sharh,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
                        cmdMadarek.Parameters.AddWithValue("@salmali", id_sal)
                        cmdMadarek.Parameters.AddWithValue("@code_s", codesanadEN)
                        cmdMadarek.Parameters.AddWithValue("@r", tblmadarek.Rows(j).Item("r").ToString.Trim)
                        cmdMadarek.Parameters.AddWithValue("@code_a", (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString)
                        cmdMadarek.Parameters.AddWithValue("@code_sh", (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString)
                        cmdMadarek.Parameters.AddWithValue("@code_b", (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString)
                        cmdMadarek.Parameters.AddWithValue("@code_da", (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString)
                        cmdMadarek.Parameters.AddWithValue("@code_dy", (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString)
                        cmdMadarek.Parameters.AddWithValue("@Sharh", tblmadarek.Rows(j).Item("Sharh").ToString.Trim)
                        cmdMadarek.ExecuteNonQuery()
                    Next
                End If
                ' finish sanadmadarek
                ' start zamayem
                Dim tblzamayem As New DataTable
                ' Unlike the attachment list, the source's zamayem rows are reloaded for each
                ' ticked target, using the same document number and source codes.
                tblzamayem = objDbfunctions.FunQry(" select * from zamayem   where code_s='" & Val(Form_sanad_ha1a.TextBox1.Text) & "' and salmali='" & set_data.id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                If tblzamayem.Rows.Count > 0 Then
                    ' File rows are renumbered from 1 for each target. Three source rows get ids
                    ' 1, 2 and 3, whatever their source ids were.
                    Dim id_zamayem As Integer = 1
                    For j As Integer = 0 To tblzamayem.Rows.Count - 1
                        Dim cmd1 As New System.Data.SqlClient.SqlCommand
                        cmd1.Connection = ClsFunction.setcon()
                        cmd1.CommandText = "insert into zamayem ( salmali, code_s, code_a, code_sh, code_b, code_da, code_dy, name," & _
                                         " name_file, id, format, size)values( @salmali, @code_s, @code_a, @code_sh, @code_b, @code_da," & _
                                         " @code_dy, @name, @name_file, @id, @format, @size)"
                        cmd1.Parameters.AddWithValue("@salmali", id_sal)
                        cmd1.Parameters.AddWithValue("@code_s", codesanadEN)
                        cmd1.Parameters.AddWithValue("@code_a", (Me.DataGridView2.GetRow(i).Cells(3).Value).ToString)
                        cmd1.Parameters.AddWithValue("@code_sh", (Me.DataGridView2.GetRow(i).Cells(4).Value).ToString)
                        cmd1.Parameters.AddWithValue("@code_b", (Me.DataGridView2.GetRow(i).Cells(5).Value).ToString)
                        cmd1.Parameters.AddWithValue("@code_da", (Me.DataGridView2.GetRow(i).Cells(6).Value).ToString)
                        cmd1.Parameters.AddWithValue("@code_dy", (Me.DataGridView2.GetRow(i).Cells(0).Value).ToString)

                        ' name, name_file, format and size are passed through as the stored
                        ' objects, so a database NULL in the source is written as NULL.
                        cmd1.Parameters.AddWithValue("@name", tblzamayem.Rows(j).Item("name"))
                        cmd1.Parameters.AddWithValue("@name_file", tblzamayem.Rows(j).Item("name_file"))
                        cmd1.Parameters.AddWithValue("@id", id_zamayem)
                        cmd1.Parameters.AddWithValue("@format", tblzamayem.Rows(j).Item("format"))
                        cmd1.Parameters.AddWithValue("@size", tblzamayem.Rows(j).Item("size"))
                        cmd1.ExecuteNonQuery()
                        id_zamayem = id_zamayem + 1
                    Next

                End If
                ' finish zamayem
            End If
        Next
        ' One success message after all ticked targets, then Close, which restores set_data.
        Pmsgbox.ShowMessage(1, "سند فوق در دهیاری های انتخابی ایجاد شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Close()

    End Sub

    ''' <summary>
    ''' Closes without copying, and FormClosing still restores set_data.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' Select-all behaviour: makes each row current in turn and sets its tick column (index 2) to
    ''' the check box state. An exception ends the loop, and rows after the failing one keep their
    ''' old tick.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        Try

            For l As Integer = 0 To Me.DataGridView2.RowCount - 1
                Me.DataGridView2.Row = l

                Me.DataGridView2.SetValue(2, CheckBox1.Checked)
            Next

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Releasing Escape while the check box has focus repeats the same fill of the tick column with
    ''' the check box's current state.
    ''' </summary>
    Private Sub CheckBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyUp
        If e.KeyCode = Keys.Escape Then
            Try

                For l As Integer = 0 To Me.DataGridView2.RowCount - 1
                    Me.DataGridView2.Row = l

                    Me.DataGridView2.SetValue(2, CheckBox1.Checked)
                Next

            Catch ex As Exception
            End Try

        End If


    End Sub

End Class
