' Validates each row of the asset-transfer grid as the user edits it. Editing column 1 runs
' testsomareamval, which looks up the asset number among assets available to the unit in TextBox6
' up to the date in TextBox2. It fills the row from a single match, clears the row when nothing
' matches, and opens a selection dialog when several match. Editing column 4 runs code_hasab and
' then testgirande to check the receiver code. Each failed check stores the row and column in j
' and k and shows an error, and every edit ends with sabt2.
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls

Partial Public Class Form_entegal_amval
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True only when exactly one candidate row matches the asset number in cell 1. The
    ''' no-match and many-match branches both return False, so CellEndEdit shows its error even
    ''' after the selection dialog closes. shartsalmalideh is pasted in front of a further condition
    ''' in every WHERE clause, so it must be empty or end in a connective.
    ''' </summary>
    Private Function testsomareamval() As Boolean
        testsomareamval = False
        Dim tablestm As New DataTable
        Dim tabletaim As New DataTable
        ' Whether any sabt_asnad row has VabasteShAmval '1' picks the query family. The first
        ' family uses entagal_amval_showa and matches code_k_k/code_m_k in each exclusion. The
        ' second uses entagal_amval_show and excludes on the asset number alone.
        tabletaim = objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='1' ", ClsFunction.DataType.DataTable)
        If tabletaim.Rows.Count > 0 Then
            ' Three unioned sources: issued assets of type 'b' from havale_a, opening stock from
            ' mojode_aval_dore_amval_vahedha_show, and assets whose latest earlier transfer had
            ' TextBox6 as destination. Sold assets are excluded from all three. Example: asset 57
            ' moved into unit 3 by transfer 10 is returned while editing document 12 with TextBox6
            ' = 3, because 10 is the max Id below 12 for that asset. Only the date is quoted;
            ' numbers pass through Val.
            tablestm = objDbfunctions.FunQry("  SELECT sh_amval, code_h_k, name_k, code_k_k, code_m_k, mab_v, vahad FROM havale_a  where   " & shartsalmalideh & " date<='" & Replace(Trim(TextBox2.Text), "'", "''") & "' and  code_m_m='" & Val(TextBox6.Text) & "' and  noe='b' and sh_amval not in (select sh_amval from forosh_amval where  " & shartsalmalideh & "  havale_a.code_k_k=code_g_k and havale_a.code_m_k=code_m_k ) and sh_amval  not in (select IdAmval from entagal_amval_showa  where   " & shartsalmalideh & " havale_a.code_k_k=code_k_k and havale_a.code_m_k=code_m_k  ) and  sh_amval='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "'  union  SELECT  sh_amval, code_k, name_k, code_k_g, code_k_k, mablag_v, '' AS Expr1 FROM mojode_aval_dore_amval_vahedha_show  where   " & shartsalmalideh & " date<='" & Replace(Trim(TextBox2.Text), "'", "''") & "' and    code_m_m='" & Val(TextBox6.Text) & "' and  sh_amval not in (select sh_amval from forosh_amval where   " & shartsalmalideh & " mojode_aval_dore_amval_vahedha_show.code_k_g=code_g_k and mojode_aval_dore_amval_vahedha_show.code_k_k=code_m_k ) and  sh_amval not in (select IdAmval from entagal_amval_showa  where   " & shartsalmalideh & " mojode_aval_dore_amval_vahedha_show.code_k_g=code_k_k and mojode_aval_dore_amval_vahedha_show.code_k_k=code_m_k )and  sh_amval='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "' union  SELECT  IdAmval, code_h_k, name_k, code_k_k, code_m_k, mab_v, '' AS Expr1 FROM entagal_amval_showa  as aa where    " & shartsalmalideh & " Date<='" & Replace(Trim(TextBox2.Text), "'", "''") & "' and  CodeMMagsad='" & Val(TextBox6.Text) & "' and  IdAmval not in (select IdAmval from entagal_amval_showa where   " & shartsalmalideh & " Id='" & Val(TextBox1.Text) & "' and aa.code_k_k=code_k_k and aa.code_m_k=code_m_k ) and  IdAmval not in (select sh_amval from forosh_amval  where   " & shartsalmalideh & " aa.code_k_k=code_g_k and aa.code_m_k=code_m_k)  and Id in (select max(Id) from entagal_amval_showa  where   " & shartsalmalideh & " Id<'" & Val(TextBox1.Text) & "' and  IdAmval='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "'   and aa.code_k_k=code_k_k and aa.code_m_k=code_m_k)   and  IdAmval='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "' ", ClsFunction.DataType.DataTable)

        Else
            ' Same three sources, but any sale or any transfer of the asset excludes it, whatever
            ' the account codes. The sale check in the third part also skips shartsalmalideh.
            tablestm = objDbfunctions.FunQry("  SELECT sh_amval, code_h_k, name_k, code_k_k, code_m_k, mab_v, vahad FROM havale_a  where   " & shartsalmalideh & " date<='" & Replace(Trim(TextBox2.Text), "'", "''") & "' and  code_m_m='" & Val(TextBox6.Text) & "' and  noe='b' and sh_amval not in (select sh_amval from forosh_amval where   " & shartsalmalideh & " 1=1) and sh_amval  not in (select IdAmval from entagal_amval_show  where   " & shartsalmalideh & "  1=1 ) and  sh_amval='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "'  union  SELECT  sh_amval, code_k, name_k, code_k_g, code_k_k, mablag_v, '' AS Expr1 FROM mojode_aval_dore_amval_vahedha_show  where  " & shartsalmalideh & "  date<='" & Replace(Trim(TextBox2.Text), "'", "''") & "' and    code_m_m='" & Val(TextBox6.Text) & "' and  sh_amval not in (select sh_amval from forosh_amval where   " & shartsalmalideh & "  1=1 ) and  sh_amval not in (select IdAmval from entagal_amval_show where   " & shartsalmalideh & " 1=1 )and  sh_amval='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "' union  SELECT  IdAmval, code_h_k, name_k, code_k_k, code_m_k, mab_v, '' AS Expr1 FROM entagal_amval_show  where    " & shartsalmalideh & " Date<='" & Replace(Trim(TextBox2.Text), "'", "''") & "' and  CodeMMagsad='" & Val(TextBox6.Text) & "' and  IdAmval not in (select IdAmval from entagal_amval_show where   " & shartsalmalideh & " Id='" & Val(TextBox1.Text) & "' ) and  IdAmval not in (select sh_amval from forosh_amval)  and Id in (select max(Id) from entagal_amval_show  where   " & shartsalmalideh & " Id<'" & Val(TextBox1.Text) & "' and  IdAmval='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "' )   and  IdAmval='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "' ", ClsFunction.DataType.DataTable)

        End If

        ' Cells 4 and 5 (receiver) are left as they were; only the asset cells are reset.
        If tablestm.Rows.Count < 1 Then
            DataGridView1.CurrentRow.Cells(1).Value = 0
            DataGridView1.CurrentRow.Cells(2).Value = 0
            DataGridView1.CurrentRow.Cells(3).Value = ""

            DataGridView1.CurrentRow.Cells(6).Value = 0
            DataGridView1.CurrentRow.Cells(7).Value = 0
            DataGridView1.CurrentRow.Cells(8).Value = 0
            DataGridView1.CurrentRow.Cells(9).Value = 0
            DataGridView1.CurrentRow.Cells(10).Value = 0
            sabt2()

        ElseIf tablestm.Rows.Count = 1 Then
            ' The union takes its column names from its first SELECT, so code_h_k, name_k, mab_v,
            ' code_k_k and code_m_k address rows from any of the three sources. Cells 7 and 8 both
            ' receive mab_v.
            DataGridView1.CurrentRow.Cells(2).Value = Trim(tablestm.Rows(0)("code_h_k").ToString)
            DataGridView1.CurrentRow.Cells(3).Value = Trim(tablestm.Rows(0)("name_k").ToString)

            DataGridView1.CurrentRow.Cells(6).Value = 1
            DataGridView1.CurrentRow.Cells(7).Value = Trim(tablestm.Rows(0)("mab_v").ToString)
            DataGridView1.CurrentRow.Cells(8).Value = Trim(tablestm.Rows(0)("mab_v").ToString)
            DataGridView1.CurrentRow.Cells(9).Value = Val(tablestm.Rows(0)("code_k_k").ToString)
            DataGridView1.CurrentRow.Cells(10).Value = Val(tablestm.Rows(0)("code_m_k").ToString)
            testsomareamval = True
        Else
            ' The filter must be built before cell 1 is zeroed, since it reads that cell. It is
            ' reset after the modal dialog closes so later openings are unfiltered.
            Form_entakhab_amval_entagal.shartamval = " and sh_amval ='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "'  "
            DataGridView1.CurrentRow.Cells(1).Value = 0
            DataGridView1.CurrentRow.Cells(2).Value = 0
            DataGridView1.CurrentRow.Cells(3).Value = ""

            DataGridView1.CurrentRow.Cells(6).Value = 0
            DataGridView1.CurrentRow.Cells(7).Value = 0
            DataGridView1.CurrentRow.Cells(8).Value = 0
            DataGridView1.CurrentRow.Cells(9).Value = 0
            DataGridView1.CurrentRow.Cells(10).Value = 0
            Form_entakhab_amval_entagal.ShowDialog()
            Form_entakhab_amval_entagal.shartamval = ""
        End If
    End Function
    ''' <summary>
    ''' Returns True at once when TextBox6 and TextBox8 differ. When they are equal, it returns
    ''' False if the asset is already available to receiver code_m_t, and then clears cells 4 and 5
    ''' and calls sabt2.
    ''' </summary>
    Private Function testgirande(ByVal code_k_t As Integer, ByVal code_m_t As Integer) As Boolean
        If Val(TextBox6.Text) <> Val(TextBox8.Text) Then
            testgirande = True
            Exit Function
        End If
        testgirande = False
        Dim tablestm As New DataTable
        Dim table As New DataTable
        ' Like the first two parts of testsomareamval, but restricted to code_m_t. Only transfers
        ' in documents other than TextBox1 exclude an asset, so the current document's own rows do
        ' not hide it.
        tablestm = objDbfunctions.FunQry("   SELECT sh_amval, code_h_k, name_k, code_k_k, code_m_k, mab_v, vahad FROM havale_a  where   " & shartsalmalideh & " date<='" & Replace(Trim(TextBox2.Text), "'", "''") & "' and  code_m_m='" & Val(TextBox6.Text) & "' and  noe='b' and sh_amval not in (select sh_amval from forosh_amval where   " & shartsalmalideh & " 1=1) and sh_amval  not in (select IdAmval from entagal_amval_show where   " & shartsalmalideh & "  Id<>'" & Val(TextBox1.Text) & "'   ) and  sh_amval='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "' and code_m_t='" & code_m_t & "'   union  SELECT  sh_amval, code_k, name_k, code_k_g, code_k_k, mablag_v, '' AS Expr1 FROM mojode_aval_dore_amval_vahedha_show  where   " & shartsalmalideh & " date<='" & Replace(Trim(TextBox2.Text), "'", "''") & "' and    code_m_m='" & Val(TextBox6.Text) & "' and  sh_amval not in (select sh_amval from forosh_amval where   " & shartsalmalideh & "  1=1 ) and  sh_amval not in (select IdAmval from entagal_amval_show where    " & shartsalmalideh & " Id<>'" & Val(TextBox1.Text) & "')and  sh_amval='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "' and code_m_t='" & code_m_t & "'  ", ClsFunction.DataType.DataTable)


        ' Finds the asset's latest transfer before the current document into TextBox6 whose
        ' receiver was code_m_t.
        table = objDbfunctions.FunQry("  SELECT    CodeKTahvilgirande, CodeMTahvilgirande  FROM entagal_amval_show  where   " & shartsalmalideh & "  Date<='" & Replace(Trim(TextBox2.Text), "'", "''") & "' and CodeMTahvilgirande='" & code_m_t & "' and  CodeMMagsad='" & Val(TextBox6.Text) & "' and  IdAmval not in (select sh_amval from forosh_amval)  and Id in (select max(Id) from entagal_amval_show  where Id<'" & Val(TextBox1.Text) & "' and  IdAmval='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "' )   and  IdAmval='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)

        If tablestm.Rows.Count > 0 Or table.Rows.Count > 0 Then
            DataGridView1.CurrentRow.Cells(4).Value = 0
            DataGridView1.CurrentRow.Cells(5).Value = ""
            sabt2()
        Else
            testgirande = True
        End If

    End Function
    ''' <summary>
    ''' Loads hasab_moein rows with code1 '101' for codesalmali through a parameter, then compares
    ''' column index 1 with cell 4. The loop does not stop at a hit, so the last matching row wins:
    ''' with matches at rows 2 and 5, foundRow is 5.
    ''' </summary>
    Private Function code_hasab() As Boolean
        Dim da As New SqlDataAdapter
        Dim ds As DataSet = New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *FROM hasab_moein where code1='101' and  ( salmali=@salmali)"
        da.SelectCommand.Parameters.AddWithValue("@salmali", "" & codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein")
        Dim found = 0
        Dim foundRow As Integer
        For r = 0 To ds.Tables("hasab_moein").Rows.Count - 1
            If Trim(Trim(ds.Tables("hasab_moein").Rows(r)(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) Then
                found = 1
                foundRow = r

            End If
        Next
        ' On a miss, the receiver cells and TextBox7 to TextBox10 are cleared, and j keeps the row
        ' for the caller.
        If found = 0 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            DataGridView1.CurrentRow.Cells(5).Value = ""
            DataGridView1.CurrentRow.Cells(4).Value = 0
            j = DataGridView1.CurrentCell.RowIndex
            DataGridView1.CurrentCell.Selected = True
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            TextBox10.Text = ""
            code_hasab = False
        Else

            ' name2 of the matched row becomes the displayed receiver name.
            DataGridView1.CurrentRow.Cells(5).Value = Trim(ds.Tables("hasab_moein").Rows(foundRow)("name2").ToString)
            code_hasab = True
        End If
        ds = Nothing
    End Function
    Private Sub DataGridView1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Columns 4 and 5 are forced to a non-negative number; Val reads only the leading number,
        ' so "-12x" becomes 12 and "abc" becomes 0. An empty cell makes ToString throw, and the
        ' empty Catch swallows it.
        If DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 4 Then
            Try
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString))
            Catch ex As Exception

            End Try
        End If
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        ' i is 0 when the edited row is the grid's last row, otherwise 1.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            If testsomareamval() = False Then

                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا شماره اموال را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 4 Then
            If code_hasab() = False Then
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا کد تحویل گیرنده را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ' Runs even when code_hasab failed; that branch has already set the cell to 0, so
            ' code_m_t is then 0. Mid(s, 1) returns the whole string, and CInt(Val) turns "12"
            ' into 12.
            If testgirande(101, CInt(Val(Mid(Trim(DataGridView1.CurrentCell.Value.ToString), 1)))) = False Then
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "واحد مبدا و مقصد و تحویل گیرنده اموال نمی تواند یکی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        ' sabt2 runs after every edit, whether or not a check failed.
        sabt2()
    End Sub
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Strips commas and regroups the digits, so "1234567" becomes "1,234,567". The caret is
        ' moved to the end because replacing Text resets it.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox5.SelectionStart = Len(TextBox5.Text)
        If TextBox5.Text = "0" Then
            TextBox5.Clear()
        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,#.##")
        TextBox4.SelectionStart = Len(TextBox4.Text)
        If TextBox4.Text = "0" Then
            TextBox4.Clear()
        End If
        ' TextBox6, TextBox8 and TextBox2 stay locked while TextBox4 or TextBox10 holds a positive
        ' value, and unlock only when both are zero or empty.
        If Val(Replace(TextBox4.Text, ",", "")) > 0 Then
            TextBox6.Enabled = False
            TextBox8.Enabled = False
            TextBox2.Enabled = False
        Else
            If Val(TextBox10.Text) > 0 Then
                TextBox6.Enabled = False
                TextBox8.Enabled = False
                TextBox2.Enabled = False
            Else
                TextBox6.Enabled = True
                TextBox8.Enabled = True
                TextBox2.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes rows of the current document (Id from TextBox1) whose receiver or asset is '0',
    ''' which are the values the clearing branches above write into cells 4 and 1. ExecuteNonQuery
    ''' needs Form_voroda.con to be open already.
    ''' </summary>
    Private Sub del_k()
        Dim sqlcmdd As New SqlCommand
        sqlcmdd.Connection = Form_voroda.con
        sqlcmdd.CommandText = " delete from  entagal_amval2  where    " & shartsalmalideh & "  Id=@Id and  (CodeMTahvilgirande='0' " & " or IdAmval='0' ) "
        sqlcmdd.Parameters.AddWithValue("@Id", TextBox1.Text)
        sqlcmdd.CommandType = CommandType.Text
        sqlcmdd.ExecuteNonQuery()
    End Sub

End Class
