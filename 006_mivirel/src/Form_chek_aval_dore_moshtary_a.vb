' Shows the customer opening-period cheques for the current fiscal year in two grids. One grid
' lists the cash-box table and the other the bank table, and each gets a total and a count in text
' boxes. Both loaders follow the same path. They fill a DataSet with a query on codesalmali
' through the shared Form_voroda.con connection, wrap the table in a DataView sorted on r and bind
' it to a grid whose designer columns are mapped by index. They then run two separate scalar
' queries through objDbfunctions.FunQry for the sum of mablag and the count of r. Neither loader
' depends on the other, so they can run in any order.
Imports Janus.Windows.GridEX
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Form_chek_aval_dore_moshtary_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    ''' <summary>
    ''' The loaders map grid columns by position, not by these fields, so the column order set in
    ''' the designer decides which field each column shows.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Loads the cash-box cheques for the current fiscal year into DataGridView1 and fills
    ''' TextBox12 with their total amount and TextBox11 with their count. Any error is caught by
    ''' the outer Try and its message is shown, so a failed load is reported to the user.
    ''' </summary>
    Sub data_show()
        Try
            DataGridView1.DataSource = Nothing


            Dim daa As New SqlDataAdapter
            Dim dss As New DataSet

            daa.SelectCommand = New SqlCommand
            daa.SelectCommand.Connection = Form_voroda.con

            daa.SelectCommand.CommandText = "SELECT *FROM check_avaldore_moshtary_nazdesandog  where salmali=@salmali"
            ' Appending an empty string turns a Nothing fiscal-year code into an empty string, so
            ' the parameter always carries a value. A code with no rows gives an empty grid rather
            ' than an error.
            daa.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")

            daa.SelectCommand.CommandType = CommandType.Text
            ' Fill opens the connection itself if it is closed and returns it to that state
            ' afterward. "vahed_kala" is only the key used to fetch the table two lines below.
            daa.Fill(dss, "vahed_kala")

            ' With generation off, only the designer's columns appear. The assignments below need
            ' DataGridView1 to have at least 10 columns, or index access throws into the outer
            ' Catch.
            Me.DataGridView1.AutoGenerateColumns = False
            Dim dv As DataView
            dv = New DataView(dss.Tables("vahed_kala"))
            ' Rows are shown in ascending r order. The query result must contain an r column, or
            ' setting Sort throws.
            dv.Sort = "r"
            Me.DataGridView1.DataSource = dv



            ' Column 9 shows code_chek here, while the bank grid in data_show1 puts code_chek in
            ' column 11.
            DataGridView1.Columns(0).DataPropertyName = "r"
            DataGridView1.Columns(1).DataPropertyName = "mablag"
            DataGridView1.Columns(2).DataPropertyName = "sh_chek"
            DataGridView1.Columns(3).DataPropertyName = "date"
            DataGridView1.Columns(4).DataPropertyName = "date_daryaft"
            DataGridView1.Columns(5).DataPropertyName = "sh_jari"
            DataGridView1.Columns(6).DataPropertyName = "name_bank"
            DataGridView1.Columns(7).DataPropertyName = "code_pay"
            DataGridView1.Columns(8).DataPropertyName = "name_pay"
            DataGridView1.Columns(9).DataPropertyName = "code_chek"


            ' Only the local reference is dropped. The DataView still holds the table, so the grid
            ' keeps its rows.
            dss = Nothing


            ' CurrentCell is Nothing when the view has no rows, and the empty Catch absorbs the
            ' resulting exception. When rows exist, this clears the highlight on the first cell.
            Try
                DataGridView1.CurrentCell.Selected = False
            Catch ex As Exception

            End Try
            ' The total and count come from their own queries, not from the loaded view. The
            ' fiscal-year code is inlined between single quotes with any quote doubled, so it
            ' cannot end the literal early. For example, a code of 1'2 is sent as '1''2'.
            TextBox12.Text = Trim(objDbfunctions.FunQry("SELECT sum(mablag) FROM check_avaldore_moshtary_nazdesandog  where salmali='" & Replace(codesalmali & "", "'", "''") & "'", ClsFunction.DataType.String).ToString)
            TextBox11.Text = Trim(objDbfunctions.FunQry("SELECT count(r) FROM check_avaldore_moshtary_nazdesandog  where salmali='" & Replace(codesalmali & "", "'", "''") & "'", ClsFunction.DataType.String).ToString)
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Does the same work as data_show for the bank table, binding DataGridView2 and filling
    ''' TextBox5 with the total and TextBox4 with the count. It has no outer Try, so a query or
    ''' binding failure reaches the caller instead of a message box.
    ''' </summary>
    Sub data_show1()
        DataGridView2.DataSource = Nothing


        Dim daa As New SqlDataAdapter
        Dim dss As New DataSet

        daa.SelectCommand = New SqlCommand
        daa.SelectCommand.Connection = Form_voroda.con

        daa.SelectCommand.CommandText = "SELECT *FROM check_avaldore_moshtary_nazdebank  where salmali=@salmali"
        ' As in data_show, a Nothing code becomes an empty string, so the parameter is never
        ' missing.
        daa.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")

        daa.SelectCommand.CommandType = CommandType.Text
        daa.Fill(dss, "vahed_kala")

        Me.DataGridView2.AutoGenerateColumns = False
        Dim dv As DataView
        dv = New DataView(dss.Tables("vahed_kala"))
        ' The table must include an r column for this sort, and the grid needs at least 12
        ' designer columns for the mappings below.
        dv.Sort = "r"
        Me.DataGridView2.DataSource = dv



        DataGridView2.Columns(0).DataPropertyName = "r"
        DataGridView2.Columns(1).DataPropertyName = "mablag"
        DataGridView2.Columns(2).DataPropertyName = "sh_chek"
        DataGridView2.Columns(3).DataPropertyName = "date"
        DataGridView2.Columns(4).DataPropertyName = "date_daryaft"
        DataGridView2.Columns(5).DataPropertyName = "sh_jari"
        DataGridView2.Columns(6).DataPropertyName = "name_bank"
        DataGridView2.Columns(7).DataPropertyName = "code_pay"
        DataGridView2.Columns(8).DataPropertyName = "name_pay"
        ' Columns 9 and 10 carry the two extra fields of the bank table, which moves code_chek to
        ' column 11.
        DataGridView2.Columns(9).DataPropertyName = "code_bang"
        DataGridView2.Columns(10).DataPropertyName = "name_bang"
        DataGridView2.Columns(11).DataPropertyName = "code_chek"


        dss = Nothing
        ' These run before the selection is cleared, the reverse of data_show. The order has no
        ' effect, because the queries don't read the grid.
        TextBox5.Text = Trim(objDbfunctions.FunQry("SELECT sum(mablag) FROM check_avaldore_moshtary_nazdebank  where salmali='" & Replace(codesalmali & "", "'", "''") & "'", ClsFunction.DataType.String).ToString)
        TextBox4.Text = Trim(objDbfunctions.FunQry("SELECT count(r) FROM check_avaldore_moshtary_nazdebank  where salmali='" & Replace(codesalmali & "", "'", "''") & "'", ClsFunction.DataType.String).ToString)

        ' With no rows, CurrentCell is Nothing and the exception is ignored, just as in data_show.
        Try
            DataGridView2.CurrentCell.Selected = False
        Catch ex As Exception

        End Try

    End Sub

End Class
