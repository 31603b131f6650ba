' Loads one document from SQL Server and shows it on this form, keyed by TextBox7 as code_a,
' TextBox1 as code_h, the current codesalmali, and noe fixed to 'a'. factor_b_kharid1_show fills
' the header fields from havale_a1. db_show first renumbers the r column of the document's
' havale_a2 rows to 1..n. When the sabt_asnad flag is set, it also runs a kardex pass for each row
' on Form_kardaks_kalaa1. It then binds the grid to the grouped havale_a lines and writes the
' totals. All queries go through the shared Form_voroda.con connection or objDbfunctions.FunQry.
Imports System.Data.SqlClient

Partial Public Class Form_Havale_Anbar_riyali
    Inherits System.Windows.Forms.Form

    Friend WithEvents تعریفحسابToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents کاردکسکالاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' db_show binds the grid by column index 0 to 20, so the order of these columns decides which
    ''' database field each one shows.
    ''' </summary>
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' tt1, tt2 and tt3 take the header's masrafkonande, shobe and mahal values in
    ''' factor_b_kharid1_show, and are cleared when no header row exists.
    ''' </summary>
    Friend WithEvents tt3 As System.Windows.Forms.TextBox
    Friend WithEvents tt2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tt1 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Refreshes the grid in three passes. It renumbers the stored rows, then rebinds the grid to
    ''' the grouped lines, then recomputes the quantity and amount totals into TextBox5 and
    ''' TextBox4.
    ''' </summary>
    Public Sub db_show()

        Dim i As Integer
        Dim dv As DataView
        Dim dt1 As DataTable
        Try
            ' Commits any cell still being edited. If the grid rejects the pending value, the
            ' whole refresh is abandoned and neither the grid nor the database is changed.
            DataGridView1.EndEdit()

        Catch ex As Exception
            Exit Sub
        End Try
        Me.DataGridView1.DataSource = Nothing


        Dim dadapter1 As SqlDataAdapter = New SqlDataAdapter()
        Dim ds52 As New DataSet

        dadapter1.SelectCommand = New SqlCommand
        dadapter1.SelectCommand.Connection = Form_voroda.con

        ' The numeric keys go through Val, so text that is not a number becomes 0. Only salmali is
        ' passed as a parameter.
        dadapter1.SelectCommand.CommandText = ("" & _
        " SELECT *  FROM  havale_a2 (nolock) where noe='a' and code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(Me.TextBox1.Text) & " and salmali=@salmali")
        dadapter1.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)

        dadapter1.SelectCommand.CommandType = CommandType.Text

        dadapter1.Fill(ds52, "factor_kh22")

            DataGridView1.AutoGenerateColumns = False
            dv = New DataView(ds52.Tables("factor_kh22"))
            ' Sorting by r sets the order in which the loop below renumbers the rows.
            dv.Sort = "r"
            DataGridView1.DataSource = dv
            ' Only the columns that the renumber and kardex loop reads are mapped here. Every
            ' column is remapped after the reload.
            Me.DataGridView1.Columns(0).DataPropertyName = "r"
            Me.DataGridView1.Columns(3).DataPropertyName = "code_k_k"
            Me.DataGridView1.Columns(4).DataPropertyName = "code_m_k"
        Me.DataGridView1.Columns(5).DataPropertyName = "sh_gabz"

        If Me.DataGridView1.Rows.Count > 0 Then
            Dim alaghe As Boolean = False

            dt1 = New DataTable
            ' The flag comes from the first row of sabt_asnad. If that table is empty, alaghe
            ' stays False and no kardex pass runs.
            dt1 = objDbfunctions.FunQry("select Bazsazikardex from sabt_asnad  ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                If dt1.Rows(0)(0) = True Then
                    alaghe = True
                End If
            End If

            ' Each row's current r is replaced by its position plus one, so stored values 2, 5, 9
            ' become 1, 2, 3. Ascending order means, for distinct positive integer r, a new value
            ' is never larger than the old one. A later update therefore never matches a row that
            ' was already renumbered.
            For i = 0 To Me.DataGridView1.Rows.Count - 1

                Dim dadapter_fact As SqlCommand = New SqlCommand()
                dadapter_fact.Connection = Form_voroda.con

                dadapter_fact.CommandText = ("" & _
               " update havale_a2 set r=@r  where noe='a' and  code_a=" & Val(Me.TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and salmali=@salmali and r=" & Val(Me.DataGridView1.Rows(i).Cells(0).Value.ToString) & "")

                dadapter_fact.CommandType = CommandType.Text
                dadapter_fact.Parameters.AddWithValue("@r", i + 1)
                dadapter_fact.Parameters.AddWithValue("@salmali", codesalmali)

                dadapter_fact.ExecuteNonQuery()

                ' This runs once for each grid row, and only while this form is visible. A refresh
                ' on a hidden form only renumbers.
                If alaghe And Me.Visible = True Then
                    Form_kardaks_kalaa1.new1()
                    Form_kardaks_kalaa1.TextBox6.Text = Val(Me.TextBox7.Text)
                    ' Cells 3 and 4 are bound to code_k_k and code_m_k above, and are handed to
                    ' the kardex form as c_g_k and c_m_k.
                    Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.Rows(i).Cells(3).Value.ToString)
                    Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.Rows(i).Cells(4).Value.ToString)

                    ' TextBox2 holds the date loaded by factor_b_kharid1_show, or the default date
                    ' when no header exists.
                    Form_kardaks_kalaa1.TextBox13.Text = Trim(TextBox2.Text)
                    Form_kardaks_kalaa1.TextBox4.Text = ""
                    Form_kardaks_kalaa1.kardaks()

                End If

            Next
        End If


        Dim dt As New DataTable
        ' This re-checks havale_a2 after renumbering. When it is empty, the grid stays bound to
        ' the empty DataView from the first query.
        dt = objDbfunctions.FunQry("SELECT * " & _
                                   "FROM  havale_a2 (nolock) where noe='a' and  code_a=" & Val(Me.TextBox7.Text) & " and code_h=" & Val(Me.TextBox1.Text) & " and salmali='" & codesalmali & "' order by r", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            ' The GROUP BY over every selected column merges fully identical rows from havale_a
            ' into one grid line, and orders them by the renumbered r.
            dt = objDbfunctions.FunQry("SELECT salmaliKh,code_gKh,rKh,r,code_h_k,name_k,sh_amval,code_h_m,name_m,code_h_t,name_t,vahad,tadad,mab_v,mab_k,code_k_k,code_m_k,code_k_m,code_m_m, code_k_t,code_m_t,sh_gabz_r " & _
                                  " FROM  havale_a " & _
                                  " where noe='a' and  code_a=" & Val(Me.TextBox7.Text) & " and code_h=" & Val(Me.TextBox1.Text) & " and salmali='" & codesalmali & "'" & _
                                  " group by  salmaliKh,code_gKh,rKh,r,code_h_k,name_k,sh_amval,code_h_m,name_m,code_h_t,name_t,vahad,tadad,mab_v,mab_k,code_k_k,code_m_k,code_k_m,code_m_m, code_k_t,code_m_t,sh_gabz_r  order by r", ClsFunction.DataType.DataTable)

            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = dt

            Me.DataGridView1.Columns(0).DataPropertyName = "r"
            Me.DataGridView1.Columns(1).DataPropertyName = "code_gKh"
            Me.DataGridView1.Columns(2).DataPropertyName = "rKh"
            Me.DataGridView1.Columns(3).DataPropertyName = "code_h_k"
            Me.DataGridView1.Columns(4).DataPropertyName = "name_k"
            Me.DataGridView1.Columns(5).DataPropertyName = "code_m_m"
            Me.DataGridView1.Columns(6).DataPropertyName = "name_m"
            Me.DataGridView1.Columns(7).DataPropertyName = "code_m_t"
            Me.DataGridView1.Columns(8).DataPropertyName = "name_t"
            Me.DataGridView1.Columns(9).DataPropertyName = "vahad"
            ' Quantity and unit price show with the configured number of decimals; for example,
            ' TadadAshar = 2 gives format N2.
            Me.DataGridView1.Columns(10).DefaultCellStyle.Format = "N" & TadadAshar
            Me.DataGridView1.Columns(11).DefaultCellStyle.Format = "N" & TadadMablagVahed

            Me.DataGridView1.Columns(10).DataPropertyName = "tadad"
            Me.DataGridView1.Columns(11).DataPropertyName = "mab_v"
            Me.DataGridView1.Columns(12).DataPropertyName = "mab_k"
            Me.DataGridView1.Columns(13).DataPropertyName = "code_k_k"
            Me.DataGridView1.Columns(14).DataPropertyName = "code_m_k"
            Me.DataGridView1.Columns(15).DataPropertyName = "code_k_m"
            ' Column 16 and column 5 are both bound to code_m_m.
            Me.DataGridView1.Columns(16).DataPropertyName = "code_m_m"
            Me.DataGridView1.Columns(17).DataPropertyName = "code_k_t"
            Me.DataGridView1.Columns(18).DataPropertyName = "code_m_t"
            Me.DataGridView1.Columns(19).DataPropertyName = "sh_gabz_r"

            Me.DataGridView1.Columns(20).DataPropertyName = "salmaliKh"
        End If
        If DataGridView1.Rows.Count > 0 Then
            ' Clears the automatic selection of the first cell after binding.
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If


        ds52 = Nothing

        ' With no matching lines the sums are NULL, and Val turns them into 0 in the text boxes.
        dt = objDbfunctions.FunQry("SELECT sum(tadad),sum(mab_k) " & _
                                "FROM  havale_a where noe='a' and  code_a=" & Val(Me.TextBox7.Text) & " and code_h='" & Val(Me.TextBox1.Text) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Me.TextBox5.Text = Val(dt.Rows(0)(0).ToString)
            Me.TextBox4.Text = Val(dt.Rows(0)(1).ToString)

        End If

    End Sub
    ''' <summary>
    ''' Fills the header text boxes from the document's havale_a1 row. When no row exists, it resets
    ''' the form for a new document and unbinds the grid.
    ''' </summary>
    Private Sub factor_b_kharid1_show()
        Dim dadapter2 As SqlDataAdapter = New SqlDataAdapter()
        Dim ds2 As New DataSet

        dadapter2.SelectCommand = New SqlCommand
        dadapter2.SelectCommand.Connection = Form_voroda.con

        dadapter2.SelectCommand.CommandText = ("" & _
                                               "SELECT date,sabt,sharh,sh_gabz,masrafkonande,shobe,mahal FROM " & _
                                               " havale_a1 (nolock) where  noe='a' and  code_a=" & Val(Me.TextBox7.Text) & " and  code_h=" & Val(Me.TextBox1.Text) & " and salmali=@salmali")
        dadapter2.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        dadapter2.SelectCommand.CommandType = CommandType.Text
        dadapter2.Fill(ds2, "factor_b_kharid1")

        If ds2.Tables("factor_b_kharid1").Rows.Count > 0 Then
            ' The positional indexes follow the SELECT list: 0 is date, 1 sabt, 2 sharh and 3
            ' sh_gabz.
            Me.TextBox2.Text = Trim(ds2.Tables("factor_b_kharid1").Rows(0)(0).ToString)
            Me.TextBox6.Text = Trim(ds2.Tables("factor_b_kharid1").Rows(0)(3).ToString)
            Me.TextBox3.Text = Trim(ds2.Tables("factor_b_kharid1").Rows(0)(2).ToString)
            Me.TextBox9.Text = Trim(ds2.Tables("factor_b_kharid1").Rows(0)(1).ToString)

            Me.tt1.Text = Trim(ds2.Tables("factor_b_kharid1").Rows(0)("masrafkonande").ToString)
            Me.tt2.Text = Trim(ds2.Tables("factor_b_kharid1").Rows(0)("shobe").ToString)
            Me.tt3.Text = Trim(ds2.Tables("factor_b_kharid1").Rows(0)("mahal").ToString)

        Else
            ' With no header, the date defaults to Form_main.data1 and the caret is placed at its
            ' end so typing continues after it.
            Me.TextBox2.Text = RTrim(Form_main.data1)
            Me.TextBox2.SelectionStart = Len(Me.TextBox2.Text)

            Me.TextBox6.Text = ""
            Me.TextBox3.Clear()
            Me.TextBox4.Clear()
            Me.TextBox9.Clear()
            Me.tt1.Clear()
            Me.tt2.Clear()
            Me.tt3.Clear()

            ' Unbinding clears any lines left in the grid from a previously shown document.
            Me.DataGridView1.DataSource = Nothing

        End If

        ds2 = Nothing

    End Sub

End Class
