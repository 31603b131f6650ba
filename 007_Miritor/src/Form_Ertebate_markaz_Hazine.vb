' Lets the user set or clear the ertabat flag on each ertabat_markaz_h row of the account
' currently selected in Form_tarif_hasab, shown as a checkbox grid. Every query goes through
' QueryAccount, whose key parameters come from id_salmali and Form_tarif_hasab, so that form must
' keep the account's codes while this one is open. CellEnter and ButtonX1 consult sanad2 to decide
' whether checkboxes may change. Edits stay in the grid until FormClosed writes each row back and
' sets the account's m_h flag in tafsili_hasab.
Imports System.Windows.Forms
Public Class Form_Ertebate_markaz_Hazine
    ''' <summary>
    ''' Holds the rows loaded in Shown and bound to DataGridView1; checkbox changes land here and in
    ''' the grid, not in the database, until the form closes.
    ''' </summary>
    Dim dtab As New DataTable
    Private Function QueryAccount(ByVal sql As String, Optional ByVal codeMh As Object = Nothing) As DataTable
        Dim cmmand As New SqlClient.SqlCommand
        cmmand.Connection = ClsFunction.setcon()
        cmmand.CommandText = sql
        cmmand.CommandType = CommandType.Text
        cmmand.Parameters.AddWithValue("@salmali", Trim(id_salmali))
        cmmand.Parameters.AddWithValue("@code_t", Trim(Form_tarif_hasab.TextBoxX1.Text))
        cmmand.Parameters.AddWithValue("@code_g", CStr(Form_tarif_hasab.code_g))
        cmmand.Parameters.AddWithValue("@code_m", CStr(Form_tarif_hasab.code_m))
        cmmand.Parameters.AddWithValue("@code_k", CStr(Form_tarif_hasab.code_k))
        If codeMh IsNot Nothing Then cmmand.Parameters.AddWithValue("@code_mh", codeMh)
        Dim table As New DataTable
        Dim adapter As New SqlClient.SqlDataAdapter(cmmand)
        adapter.Fill(table)
        Return table
    End Function
    ''' <summary>
    ''' Closing raises FormClosed, so this button saves rather than discards.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Every way of closing, including the cancel button and Esc, runs this save. An exception ends
    ''' it with an error message, and rows already written stay written.
    ''' </summary>
    Private Sub Form_Ertebate_markaz_Hazine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Clearing the current cell ends any pending checkbox edit, so column 2 holds the
            ' user's last click before it is read; a failure here is ignored so the save still
            ' runs.
            Me.DataGridView1.CurrentCell = Nothing
            Me.ActiveControl = Me.ButtonX2
        Catch ex As Exception

        End Try
        Try
            ' z becomes 1 once any row's column 2 is True and picks the m_h value written below.
            Dim z As Integer = 0
            ' With an empty grid nothing is written and m_h keeps its stored value.
            If Me.DataGridView1.Rows.Count > 0 Then
                For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1
                    Dim cmmand As New SqlClient.SqlCommand
                    cmmand.Connection = ClsFunction.setcon()
                    ' One UPDATE per grid row, keyed by the account codes plus that row's code_mh
                    ' from column 0, copying column 2 into ertabat.
                    cmmand.CommandText = " update ertabat_markaz_h set ertabat=@ertabat where (salmali=@salmali and code_t=@code_t and code_g=@code_g and code_m=@code_m and code_k=@code_k and code_mh=@code_mh )"
                    cmmand.CommandType = CommandType.Text
                    cmmand.Parameters.AddWithValue("@ertabat", Me.DataGridView1.Rows(i).Cells(2).Value)
                    cmmand.Parameters.AddWithValue("@salmali", Trim(id_salmali))
                    cmmand.Parameters.AddWithValue("@code_t", Trim(Form_tarif_hasab.TextBoxX1.Text))
                    cmmand.Parameters.AddWithValue("@code_g", CStr(Form_tarif_hasab.code_g))
                    cmmand.Parameters.AddWithValue("@code_m", CStr(Form_tarif_hasab.code_m))
                    cmmand.Parameters.AddWithValue("@code_k", CStr(Form_tarif_hasab.code_k))
                    cmmand.Parameters.AddWithValue("@code_mh", Val(Me.DataGridView1.Rows(i).Cells(0).Value.ToString))
                    cmmand.ExecuteNonQuery()
                    If Me.DataGridView1.Rows(i).Cells(2).Value = True Then z = 1

                Next
                ' m_h summarises the rows: rows False, True, False give z = 1 and m_h = 1, while
                ' all False gives 0. Both branches then refresh Form_tarif_hasab through
                ' db_tafsli_show.
                If z = 1 Then
                    Dim cmmand As New SqlClient.SqlCommand
                    cmmand.Connection = ClsFunction.setcon()
                    cmmand.CommandText = " update tafsili_hasab set m_h=@m_h where (salmali=@salmali and code_t=@code_t and code_g=@code_g and code_m=@code_m and code_k=@code_k )"
                    cmmand.CommandType = CommandType.Text
                    cmmand.Parameters.AddWithValue("@m_h", 1)
                    cmmand.Parameters.AddWithValue("@salmali", Trim(id_salmali))
                    cmmand.Parameters.AddWithValue("@code_t", Trim(Form_tarif_hasab.TextBoxX1.Text))
                    cmmand.Parameters.AddWithValue("@code_g", CStr(Form_tarif_hasab.code_g))
                    cmmand.Parameters.AddWithValue("@code_m", CStr(Form_tarif_hasab.code_m))
                    cmmand.Parameters.AddWithValue("@code_k", CStr(Form_tarif_hasab.code_k))

                    cmmand.ExecuteNonQuery()
                    Form_tarif_hasab.db_tafsli_show()
                Else
                    Dim cmmand As New SqlClient.SqlCommand
                    cmmand.Connection = ClsFunction.setcon()
                    cmmand.CommandText = " update tafsili_hasab set m_h=@m_h where (salmali=@salmali and code_t=@code_t and code_g=@code_g and code_m=@code_m and code_k=@code_k )"
                    cmmand.CommandType = CommandType.Text
                    cmmand.Parameters.AddWithValue("@m_h", 0)
                    cmmand.Parameters.AddWithValue("@salmali", Trim(id_salmali))
                    cmmand.Parameters.AddWithValue("@code_t", Trim(Form_tarif_hasab.TextBoxX1.Text))
                    cmmand.Parameters.AddWithValue("@code_g", CStr(Form_tarif_hasab.code_g))
                    cmmand.Parameters.AddWithValue("@code_m", CStr(Form_tarif_hasab.code_m))
                    cmmand.Parameters.AddWithValue("@code_k", CStr(Form_tarif_hasab.code_k))

                    cmmand.ExecuteNonQuery()
                    Form_tarif_hasab.db_tafsli_show()

                End If

            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(MsgMode.ErrorMsg, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub Form_Ertebate_markaz_Hazine_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F2 does the same as NewToolStripButton.
        If e.KeyCode = Keys.F2 Then
            Me.NewToolStripButton_Click(Me, e)

        End If
    End Sub

    Private Sub Form_Ertebate_markaz_Hazine_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Loads only the current account's rows for the active salmali, ordered by code_mh.
        Me.dtab = QueryAccount("select code_mh,name_m,ertabat from ertabat_markaz_h where (salmali=@salmali and code_t=@code_t and code_g=@code_g and code_m=@code_m and code_k=@code_k )   order by code_mh")

        Me.DataGridView1.DataSource = Nothing

        ' With auto generation off, the grid's existing columns are mapped by index, so column 0
        ' is code_mh, 1 is name_m and 2 is ertabat; the other handlers read cells by these
        ' indexes.
        Me.DataGridView1.AutoGenerateColumns = False

        Me.DataGridView1.DataSource = dtab
        Me.DataGridView1.Columns(0).DataPropertyName = "code_mh"

        Me.DataGridView1.Columns(1).DataPropertyName = "name_m"
        Me.DataGridView1.Columns(2).DataPropertyName = "ertabat"


        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle
        Try
            ' Leaves no cell current when the form first appears; errors are ignored.
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Toggles all checkboxes at once, but only when no sanad2 row exists for the account;
    ''' otherwise it shows the in-use error and changes nothing.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If Me.DataGridView1.Rows.Count > 0 Then

            Dim dt As DataTable = QueryAccount("select code_h from sanad2 where code_k=@code_k and code_g=@code_g and code_m=@code_m and code_t=@code_t and salmali=@salmali")
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(MsgMode.ErrorMsg, "از کدهای فوق استفاده شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If
            For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1
                Try
                    ' Checks each row's own code_mh; a row whose lookup throws is skipped rather
                    ' than stopping the loop.
                    Dim dt3 As DataTable = QueryAccount("select code_h from sanad2 where code_k=@code_k and code_g=@code_g and code_m=@code_m and code_t=@code_t and salmali=@salmali and code_mh=@code_mh", Val(Me.DataGridView1.Rows(i).Cells(0).Value.ToString))
                    If dt3.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(MsgMode.ErrorMsg, "از کدهای فوق استفاده شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub

                    End If
                Catch ex As Exception

                End Try
            Next

            Try
                ' Ends any pending edit so row 0's value read next is current.
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            ' Row 0 sets the direction: if it is unchecked every row becomes 1, otherwise every
            ' row becomes 0; rows False, True, True all become 1. The values are saved only when
            ' the form closes.
            If Me.DataGridView1.Rows(0).Cells(2).Value = False Then
                For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1

                    Me.DataGridView1.Rows(i).Cells(2).Value = 1
                Next
            Else
                For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1

                    Me.DataGridView1.Rows(i).Cells(2).Value = 0
                Next


            End If


        End If
    End Sub

    Private Sub ButtonX1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ButtonX1.KeyUp, BindingNavigator1.KeyUp
    End Sub

    ''' <summary>
    ''' Closes like ButtonX2, which also runs the save in FormClosed.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Decides, on every cell entry, whether the current row's column 2 checkbox is editable.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' If CurrentRow is Nothing or a query fails, the error is swallowed and the row keeps its
        ' previous ReadOnly state.
        Try
            ' c is 1 when at least one row is already checked.
            Dim c As Integer = 0
            For i As Integer = 0 To Me.DataGridView1.Rows.Count - 1
                If Me.DataGridView1.Rows(i).Cells(2).Value = True Then c = 1
            Next
            Dim dt2 As DataTable = QueryAccount("select code_h from sanad2 where code_k=@code_k and code_g=@code_g and code_m=@code_m and code_t=@code_t and salmali=@salmali and code_mh=@code_mh", Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString))
            ' A row whose own code_mh appears in sanad2 is always locked.
            If dt2.Rows.Count > 0 Then
                Me.DataGridView1.CurrentRow.Cells(2).ReadOnly = True

            Else
                Dim dt3 As DataTable = QueryAccount("select code_h from sanad2 where code_k=@code_k and code_g=@code_g and code_m=@code_m and code_t=@code_t and salmali=@salmali")
                ' If other code_mh values of the account appear in sanad2, an unused row is
                ' editable only while some row is checked; with sanad2 rows on code_mh 3 only and
                ' nothing checked, entering row 5 locks it, but after any row is checked row 5 is
                ' editable. With no sanad2 rows for the account every checkbox stays editable.
                If dt3.Rows.Count > 0 Then
                    If c = 1 Then
                        Me.DataGridView1.CurrentRow.Cells(2).ReadOnly = False

                    Else
                        Me.DataGridView1.CurrentRow.Cells(2).ReadOnly = True

                    End If

                Else
                    Me.DataGridView1.CurrentRow.Cells(2).ReadOnly = False
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ' Shows the definition form modally, then disposes its default instance so the next call
        ' creates a fresh one.
        Form_Tarif_Markaz_Hazine.ShowDialog()
        Form_Tarif_Markaz_Hazine.Dispose()

    End Sub

End Class
