' Lists the sanad1 headers that match the shared salmali and code_a to code_dy values and whose
' sabt_m is not 1. It then writes the rows of Form_sanad_aftatahe's grid into sanad2, either under
' the selected header (entakhab) or under a newly inserted header (new_1). Both paths act only
' while Form_sanad_aftatahe is visible and run chek_rows before the first sanad2 insert. Both map
' grid cells 0 to 12 to the same sanad2 columns, put the header's code_s into
' Form_sanad_aftatahe.TextBoxX2 and close this form. reset fills the list when the form is shown.
Option Compare Text
Public Class Form_sabt_sanad
    ''' <summary>
    ''' Button1 and ToolStripButton2 close the form without writing anything.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Rebinds DataGridView1 to a freshly filled DataSet on each call, ordered by code_s so the
    ''' list is ascending.
    ''' </summary>
    Private Sub reset()
        Dim Adp As New Data.SqlClient.SqlDataAdapter
        Dim Ds As New Data.DataSet
        Adp.SelectCommand = New Data.SqlClient.SqlCommand
        Adp.SelectCommand.Connection = ClsFunction.setcon()
        ' The sabt_m <> 1 test also drops headers whose sabt_m is NULL, because in SQL a
        ' comparison with NULL is not true.
        Adp.SelectCommand.CommandText = "SELECT code_s,date_s FROM  sanad1  where sabt_m <> 1 and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by code_s"
        ' salmali is passed as text through CStr, while the five shared codes are passed as they
        ' are held.
        Adp.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        Adp.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
        Adp.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
        Adp.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
        Adp.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
        Adp.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
        DataGridView1.DataSource = Nothing
        Adp.Fill(Ds, "sanad")
        ' With AutoGenerateColumns off, only the grid's designed columns show, and columns 0 and 1
        ' are bound by name to code_s and date_s. Both columns must exist in the designer, or the
        ' Columns(1) lookup raises.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = Ds
        DataGridView1.DataMember = "sanad"
        DataGridView1.Columns(0).DataPropertyName = "code_s"
        DataGridView1.Columns(1).DataPropertyName = "date_s"
        ' When the query returns no rows, Rows(0) raises and the empty Catch leaves the grid with
        ' no current cell. entakhab checks Rows.Count before it uses CurrentRow.
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception
        End Try
        ' While the opening form is visible, the row whose date_s equals its TextBoxX1 becomes
        ' current. The loop does not stop at a match, so with matching dates on rows 0 and 3, row
        ' 3 ends up current. A cell whose value is Nothing raises, and the Catch ends the search
        ' there.
        Try
            If Form_sanad_aftatahe.Visible = True Then
                For I = 0 To DataGridView1.Rows.Count - 1
                    If Trim(Form_sanad_aftatahe.TextBoxX1.Text) = Trim(DataGridView1.Rows(I).Cells(1).Value.ToString) Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(I).Cells(0)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' F2 creates a new header and F12 appends to the selected one. Whether these keys reach the
    ''' form while the grid has focus depends on the form's KeyPreview setting, which this code does
    ''' not set.
    ''' </summary>
    Private Sub Form_sabt_sanad_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            new_1()
        End If
        If e.KeyCode = Keys.F12 Then
            entakhab()
        End If
    End Sub

    ''' <summary>
    ''' reset runs on Shown, so the list shows the database as it is when the form first appears.
    ''' </summary>
    Private Sub Form_sabt_sanad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
        Dim dgvStyle As New DataGridViewCellStyle
        dgvStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = dgvStyle
    End Sub
    ''' <summary>
    ''' Selects the whole current row on every cell entry, so the highlighted row is the one
    ''' entakhab reads. The Catch covers CurrentRow being Nothing.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Appends the opening form's grid rows to the header selected here and adds the form's totals
    ''' to that header's stored totals. Nothing happens when this list is empty or the opening form
    ''' is hidden.
    ''' </summary>
    Private Sub entakhab()
        If DataGridView1.Rows.Count > 0 Then
            If Form_sanad_aftatahe.Visible = True Then
                ' A date mismatch shows an error and exits before any read or write. Under Option
                ' Compare Text the trimmed dates are compared as text, so differently padded forms
                ' of the same date count as different.
                If Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> Trim(Form_sanad_aftatahe.TextBoxX1.Text) Then
                    Pmsgbox.ShowMessage(1, "تاریخ فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub

                End If
                Dim r As Integer
                Dim dt_copy_name As DataTable
                Dim r2 As Decimal
                Dim r1 As Decimal

                ' New rows continue after the header's highest existing r: if max(r) is 4, r
                ' becomes 5 and three grid rows get 5, 6 and 7. When the result's text is empty or
                ' not numeric, Val gives 0, so numbering starts at 1.
                r = Val(Trim(objDbfunctions.FunQry("select max (r) from sanad2 where salmali=" & id_salmali & " and code_s=" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int64).ToString)) + 1
                dt_copy_name = New DataTable
                ' An empty result gives every article the fixed description text. If any samat row
                ' has CopyNameHesab='1' for these codes, each article takes its text from grid
                ' cell 1 instead.
                dt_copy_name = objDbfunctions.FunQry(" select CopyNameHesab from samat where CopyNameHesab='1' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                ' Runs after r and dt_copy_name are read but before the first insert, so a bad
                ' grid row raises here and no sanad2 row is written.
                chek_rows()
                For rowIndex As Integer = 0 To Form_sanad_aftatahe.DataGridView1.Rows.Count - 1
                    ' Each grid row is written by its own command and its own ExecuteNonQuery
                    ' call.
                    Dim sqlcom As New SqlClient.SqlCommand
                    sqlcom.Connection = ClsFunction.setcon()
                    sqlcom.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_atf,noe_atf,shomare,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_atf,@noe_atf,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh)"
                    sqlcom.Parameters.AddWithValue("@salmali", id_salmali)
                    sqlcom.Parameters.AddWithValue("@code_s", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    ' r is offset by the row's index, so grid row 0 takes r and each later row
                    ' takes one more.
                    sqlcom.Parameters.AddWithValue("@r", rowIndex + r)
                    ' Cell map: 9 goes to code_h, 4 to 8 go to code_g through code_mh, 0 goes to
                    ' code_h_m, 2 and 3 go to the amounts, and 10 to 12 go to code_t2, code_goroh
                    ' and code_zirgoroh. Val returns 0 for text that does not start with a number,
                    ' so a blank code cell is stored as 0 rather than raising.
                    sqlcom.Parameters.AddWithValue("@code_h", Trim(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(9).Value.ToString))
                    sqlcom.Parameters.AddWithValue("@code_g", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(4).Value.ToString)))
                    sqlcom.Parameters.AddWithValue("@code_k", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(5).Value.ToString)))
                    sqlcom.Parameters.AddWithValue("@code_m", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(6).Value.ToString)))
                    sqlcom.Parameters.AddWithValue("@code_t", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(7).Value.ToString)))
                    sqlcom.Parameters.AddWithValue("@code_mh", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(8).Value.ToString)))

                    If dt_copy_name.Rows.Count < 1 Then
                        sqlcom.Parameters.AddWithValue("@sharh_articl", "بابت سند افتتاحیه")
                    Else
                        sqlcom.Parameters.AddWithValue("@sharh_articl", Trim(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(1).Value.ToString))
                    End If

                    ' The amount cells must hold numeric text. CDec raises on empty or non-numeric
                    ' text, which chek_rows detects before any row is written.
                    sqlcom.Parameters.AddWithValue("@mab_bad", CDec(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(2).Value.ToString))
                    sqlcom.Parameters.AddWithValue("@mab_bas", CDec(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(3).Value.ToString))
                    sqlcom.Parameters.AddWithValue("@code_h_m", Trim(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(0).Value.ToString))
                    ' sh_atf 3, noe_atf and shomare 0 are the same for every row and match what
                    ' new_1 writes, so rows added by either path carry the same markers.
                    sqlcom.Parameters.AddWithValue("@sh_atf", 3)
                    sqlcom.Parameters.AddWithValue("@noe_atf", "سند افتتاحیه")
                    sqlcom.Parameters.AddWithValue("@shomare", 0)
                    sqlcom.Parameters.AddWithValue("@code_a", code_a)
                    sqlcom.Parameters.AddWithValue("@code_sh", code_sh)
                    sqlcom.Parameters.AddWithValue("@code_b", code_b)
                    sqlcom.Parameters.AddWithValue("@code_da", code_da)
                    sqlcom.Parameters.AddWithValue("@code_dy", code_dy)
                    sqlcom.Parameters.AddWithValue("@code_t2", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(10).Value.ToString)))
                    sqlcom.Parameters.AddWithValue("@code_goroh", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(11).Value.ToString)))
                    sqlcom.Parameters.AddWithValue("@code_zirgoroh", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(rowIndex).Cells(12).Value.ToString)))
                    sqlcom.ExecuteNonQuery()
                Next
                ' r1 and r2 read the header's current sum_bad and sum_bas before the update, so
                ' the form's totals are added to them rather than replacing them.
                r1 = Trim(objDbfunctions.FunQry(" select sum_bad from sanad1  where code_s='" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "' and salmali='" & id_salmali & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.Desimal).ToString)
                r2 = Trim(objDbfunctions.FunQry(" select sum_bas from sanad1  where code_s='" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Desimal).ToString)
                Dim sqlcom1 As New SqlClient.SqlCommand
                sqlcom1.Connection = ClsFunction.setcon()
                sqlcom1.CommandText = " update sanad1 set code_sal=@code_sal,sum_bad=@sum_bad,sum_bas=@sum_bas where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                sqlcom1.CommandType = CommandType.Text
                sqlcom1.Parameters.AddWithValue("@code_sal", Val(Form_sanad_aftatahe.TextBoxX3.Text))
                ' Commas are stripped before CDec, so grouped text such as 1,250,000 converts.
                ' With a stored sum_bad of 500000, the new sum_bad is 1750000. code_sal is
                ' overwritten with the form's value, not added to.
                sqlcom1.Parameters.AddWithValue("@sum_bad", CDec(Replace(Form_sanad_aftatahe.TextBoxX6.Text, ",", "")) + r1)
                sqlcom1.Parameters.AddWithValue("@sum_bas", CDec(Replace(Form_sanad_aftatahe.TextBoxX5.Text, ",", "")) + r2)
                ' code_s goes through Val and back to text, so leading zeros or spaces in the cell
                ' are dropped before matching: " 0042" becomes "42".
                sqlcom1.Parameters.AddWithValue("@code_s", CStr(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)))
                sqlcom1.Parameters.AddWithValue("@salmali", CStr(id_salmali))
                sqlcom1.Parameters.AddWithValue("@code_a", code_a)
                sqlcom1.Parameters.AddWithValue("@code_sh", code_sh)
                sqlcom1.Parameters.AddWithValue("@code_b", code_b)
                sqlcom1.Parameters.AddWithValue("@code_da", code_da)
                sqlcom1.Parameters.AddWithValue("@code_dy", code_dy)
                sqlcom1.ExecuteNonQuery()
                ' The selected code_s is shown on the opening form before this form closes.
                Form_sanad_aftatahe.TextBoxX2.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Me.Close()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Creates a new sanad1 header from the opening form's date and totals, then writes the form's
    ''' grid rows under it. It does nothing while the opening form is hidden, and stops before any
    ''' write when Form_sanad_ha1a.chek_date returns False for the trimmed date.
    ''' </summary>
    Private Sub new_1()
        ' TextBox1 on Form_sanad_ha1a is cleared before the visibility and date checks, so it is
        ' emptied even when no header is created.
        Form_sanad_ha1a.TextBox1.Text = ""
        If Form_sanad_aftatahe.Visible = True Then
            If Form_sanad_ha1a.chek_date(Trim(Form_sanad_aftatahe.TextBoxX1.Text)) = False Then
                Exit Sub
            End If
            ' chek_rows runs before code_s is taken and before the header insert, so a bad grid
            ' row raises with no header written.
            chek_rows()
            Dim code_s As Integer
            Dim dt_copy_name As DataTable

            ' The new code_s is one above the highest for the same salmali and codes, so a max of
            ' 41 gives 42. An empty or non-numeric result gives 1 through Val.
            code_s = Val(Trim(objDbfunctions.FunQry("select max (code_s) from sanad1 where salmali=" & id_salmali & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int64).ToString)) + 1
            Dim sqlcom As New SqlClient.SqlCommand
            sqlcom.Connection = ClsFunction.setcon()
            sqlcom.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,noe,sum_bad,sum_bas,ekhtalaf,code_sal,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@noe,@sum_bad,@sum_bas,@ekhtalaf,@code_sal,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            sqlcom.Parameters.AddWithValue("@salmali", id_salmali)
            sqlcom.Parameters.AddWithValue("@code_s", code_s)
            ' TextBoxX2 gets the new code_s before the insert runs, so it already shows the number
            ' if the insert then raises.
            Form_sanad_aftatahe.TextBoxX2.Text = code_s
            sqlcom.Parameters.AddWithValue("@date_s", Trim(Form_sanad_aftatahe.TextBoxX1.Text))
            sqlcom.Parameters.AddWithValue("@sharh", "بابت سند افتتاحیه")
            ' The header starts with taraz True, sabt_m and sabt_g False, noe 3 and ekhtalaf 0. A
            ' False sabt_m is not 1, so the new header stays in reset's list.
            sqlcom.Parameters.AddWithValue("@taraz", True)
            sqlcom.Parameters.AddWithValue("@sabt_m", False)
            sqlcom.Parameters.AddWithValue("@sabt_g", False)
            sqlcom.Parameters.AddWithValue("@noe", 3)
            ' Totals come from TextBoxX6 and TextBoxX5 with commas removed and are stored as
            ' given, whereas entakhab adds them to existing totals.
            sqlcom.Parameters.AddWithValue("@sum_bad", CDec(Replace(Form_sanad_aftatahe.TextBoxX6.Text, ",", "")))
            sqlcom.Parameters.AddWithValue("@sum_bas", CDec(Replace(Form_sanad_aftatahe.TextBoxX5.Text, ",", "")))
            sqlcom.Parameters.AddWithValue("@ekhtalaf", 0)
            sqlcom.Parameters.AddWithValue("@code_sal", Val(Form_sanad_aftatahe.TextBoxX3.Text))
            sqlcom.Parameters.AddWithValue("@code_a", code_a)
            sqlcom.Parameters.AddWithValue("@code_sh", code_sh)
            sqlcom.Parameters.AddWithValue("@code_b", code_b)
            sqlcom.Parameters.AddWithValue("@code_da", code_da)
            sqlcom.Parameters.AddWithValue("@code_dy", code_dy)
            sqlcom.ExecuteNonQuery()
            ' Once the header exists, a separate query sets its Atf to its own code_s, matched on
            ' the same salmali and codes.
            objDbfunctions.FunQry("update sanad1 set Atf='" & code_s & "'  where code_s='" & code_s & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            dt_copy_name = New DataTable
            dt_copy_name = objDbfunctions.FunQry(" select CopyNameHesab from samat where CopyNameHesab='1' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            For R1 As Integer = 0 To Form_sanad_aftatahe.DataGridView1.Rows.Count - 1
                Dim sqlcom2 As New SqlClient.SqlCommand
                sqlcom2.Connection = ClsFunction.setcon()
                sqlcom2.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_atf,noe_atf,shomare,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_atf,@noe_atf,@shomare,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh)"
                sqlcom2.Parameters.AddWithValue("@salmali", id_salmali)
                sqlcom2.Parameters.AddWithValue("@code_s", code_s)
                ' Articles under a new header are numbered R1 + 1, so grid rows 0, 1 and 2 become
                ' r 1, 2 and 3.
                sqlcom2.Parameters.AddWithValue("@r", R1 + 1)
                sqlcom2.Parameters.AddWithValue("@code_h", Trim(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(9).Value.ToString))
                sqlcom2.Parameters.AddWithValue("@code_g", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(4).Value.ToString)))
                sqlcom2.Parameters.AddWithValue("@code_k", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(5).Value.ToString)))
                sqlcom2.Parameters.AddWithValue("@code_m", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(6).Value.ToString)))
                sqlcom2.Parameters.AddWithValue("@code_t", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(7).Value.ToString)))
                sqlcom2.Parameters.AddWithValue("@code_mh", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(8).Value.ToString)))

                If dt_copy_name.Rows.Count < 1 Then
                    sqlcom2.Parameters.AddWithValue("@sharh_articl", "بابت سند افتتاحیه")
                Else
                    sqlcom2.Parameters.AddWithValue("@sharh_articl", Trim(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(1).Value.ToString))
                End If

                sqlcom2.Parameters.AddWithValue("@mab_bad", CDec(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(2).Value.ToString))
                sqlcom2.Parameters.AddWithValue("@mab_bas", CDec(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(3).Value.ToString))
                sqlcom2.Parameters.AddWithValue("@code_h_m", Trim(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(0).Value.ToString))
                sqlcom2.Parameters.AddWithValue("@sh_atf", 3)
                sqlcom2.Parameters.AddWithValue("@noe_atf", "سند افتتاحیه")
                sqlcom2.Parameters.AddWithValue("@shomare", 0)
                sqlcom2.Parameters.AddWithValue("@code_a", code_a)
                sqlcom2.Parameters.AddWithValue("@code_sh", code_sh)
                sqlcom2.Parameters.AddWithValue("@code_b", code_b)
                sqlcom2.Parameters.AddWithValue("@code_da", code_da)
                sqlcom2.Parameters.AddWithValue("@code_dy", code_dy)
                sqlcom2.Parameters.AddWithValue("@code_t2", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(10).Value.ToString)))
                sqlcom2.Parameters.AddWithValue("@code_goroh", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(11).Value.ToString)))
                sqlcom2.Parameters.AddWithValue("@code_zirgoroh", Val(Trim(Form_sanad_aftatahe.DataGridView1.Rows(R1).Cells(12).Value.ToString)))
                sqlcom2.ExecuteNonQuery()

            Next

            ' The form closes only after the last row's insert returns.
            Me.Close()


        End If
    End Sub
    ''' <summary>
    ''' Reading Value.ToString raises for a cell whose value is Nothing, and CDec raises for amount
    ''' text that is not a number. The values read are thrown away; the exception alone stops the
    ''' caller.
    ''' </summary>
    Private Sub chek_rows()
        ' Runs the same cell conversions as the inserts, so a bad row raises before any write.
        For R1 As Integer = 0 To Form_sanad_aftatahe.DataGridView1.Rows.Count - 1
            Dim row As DataGridViewRow = Form_sanad_aftatahe.DataGridView1.Rows(R1)
            ' Cell 1 is left out, so a row with no value in cell 1 passes this check.
            For c As Integer = 0 To 12
                If c <> 1 Then
                    Dim s As String = row.Cells(c).Value.ToString
                End If
            Next
            ' Only amount cells 2 and 3 go through CDec here. The code cells go through Val in the
            ' inserts, which does not raise on non-numeric text.
            Dim m As Decimal = CDec(row.Cells(2).Value.ToString) + CDec(row.Cells(3).Value.ToString)
        Next
    End Sub
    ''' <summary>
    ''' ToolStripButton1 appends to the selected header, the same as F12.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakhab()
    End Sub

    ''' <summary>
    ''' The New button creates a header, the same as F2.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        new_1()
    End Sub
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, BindingNavigator1.KeyUp

    End Sub

    ''' <summary>
    ''' Double-click and Enter both act on the grid's current row, which CellEnter keeps selected.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            entakhab()
        End If

    End Sub
End Class
