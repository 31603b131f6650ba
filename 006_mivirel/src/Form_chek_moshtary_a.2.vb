' Lists the cheques stored for the current codesalmali in two grids, DataGridView1 from
' chek_nazde_sandog and DataGridView2 from chek_nazde_bank, each ordered by date_chek. Each loader
' queries through the shared Form_voroda.con connection and rebuilds its grid from scratch. It
' then writes the row count and the sum of the amount column into two text boxes, and blanks cells
' that hold a zero value.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports System.Math
Imports System.Data

Partial Public Class Form_chek_moshtary_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite its name, this handler is wired to ToolStripButton2 and Button2, and both close the
    ''' form.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, Button2.Click

        Me.Close()
    End Sub

    Private Sub datag1_show()
        Dim i As Integer
        Dim k As Integer
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' The salmali parameter is passed as a string built from codesalmali.
        da.SelectCommand.CommandText = "SELECT *  FROm chek_nazde_sandog  where  salmali=@salmali order by date_chek"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh2")

        ' The grid is cleared first so that a reload replaces the earlier rows instead of
        ' appending to them.
        DataGridView1.Rows.Clear()

        i = 0

        If ds.Tables("factor_kh2").Rows.Count > 0 Then

            For i = 0 To ds.Tables("factor_kh2").Rows.Count - 1

                ' Cell 0 is a running number from 1 and cell 1 is the numeric Val of column 2.
                ' Cells 2 to 6 take columns 3 to 7. Cell 7 is always the literal "False", and
                ' cells 8 to 14 take the columns with the same index. Source columns 0 and 1 are
                ' not shown.
                DataGridView1.Rows.Add((i + 1), Val(ds.Tables("factor_kh2").Rows(i).Item(2).ToString), _
                Trim(ds.Tables("factor_kh2").Rows(i).Item(3).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(4).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(5).ToString), _
                Trim(ds.Tables("factor_kh2").Rows(i).Item(6).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(7).ToString), "False", Trim(ds.Tables("factor_kh2").Rows(i).Item(8).ToString), _
                Trim(ds.Tables("factor_kh2").Rows(i).Item(9).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(10).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(11).ToString), _
                Trim(ds.Tables("factor_kh2").Rows(i).Item(12).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(13).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(14).ToString))

            Next

        End If

        Dim meghdar_jam As Double

        Try

            TextBox5.Text = DataGridView1.Rows.Count

            meghdar_jam = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                ' The total is built from the amounts already placed in the grid. For example,
                ' rows of 1500 and 2500 give TextBox4 "4000" and TextBox5 "2".
                meghdar_jam = meghdar_jam + DataGridView1.Rows(i).Cells(1).Value
            Next

            TextBox4.Text = meghdar_jam

            Try

                ' CurrentRow can be Nothing when no row is current, so the inner Try lets the
                ' method carry on. The outer Try makes any failure in the count or sum end
                ' silently.
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try

        ds = Nothing

        If DataGridView1.Rows.Count > 0 Then

            For k = 0 To DataGridView1.Rows.Count - 1
                ' Val returns 0 for text that is empty or does not start with a number. A cell 10
                ' value of "0" therefore blanks both cells 10 and 11, while "12" keeps both cells.
                If Val(DataGridView1.Rows(k).Cells(10).Value.ToString) = 0 Then
                    DataGridView1.Rows(k).Cells(10).Value = ""
                    DataGridView1.Rows(k).Cells(11).Value = ""

                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Follows the same steps as datag1_show for chek_nazde_bank, adding source column 15 as cell
    ''' 15 and writing the count and total to TextBox1 and TextBox2.
    ''' </summary>
    Private Sub datag2_show()
        Dim i As Integer
        Dim k As Integer
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT *  FROm chek_nazde_bank where salmali=@salmali order by date_chek"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh2")

        DataGridView2.Rows.Clear()
        If ds.Tables("factor_kh2").Rows.Count > 0 Then

            For i = 0 To ds.Tables("factor_kh2").Rows.Count - 1


                DataGridView2.Rows.Add((i + 1), Val(ds.Tables("factor_kh2").Rows(i).Item(2).ToString), _
            Trim(ds.Tables("factor_kh2").Rows(i).Item(3).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(4).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(5).ToString), _
            Trim(ds.Tables("factor_kh2").Rows(i).Item(6).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(7).ToString), "false", Trim(ds.Tables("factor_kh2").Rows(i).Item(8).ToString), _
            Trim(ds.Tables("factor_kh2").Rows(i).Item(9).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(10).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(11).ToString), _
            Trim(ds.Tables("factor_kh2").Rows(i).Item(12).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(13).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(14).ToString), Trim(ds.Tables("factor_kh2").Rows(i).Item(15).ToString))

            Next

        End If

        Dim meghdar_jam As Double

        Try

            TextBox1.Text = DataGridView2.Rows.Count


            meghdar_jam = 0
            For i = 0 To DataGridView2.Rows.Count - 1

                meghdar_jam = meghdar_jam + DataGridView2.Rows(i).Cells(1).Value
            Next

            TextBox2.Text = meghdar_jam

            Try

                DataGridView2.CurrentRow.Selected = False
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try

        ds = Nothing

        If DataGridView2.Rows.Count > 0 Then

            For k = 0 To DataGridView2.Rows.Count - 1
                ' Only cell 14 is blanked here when its Val is 0, and no neighbouring cell is
                ' touched.
                If Val(DataGridView2.Rows(k).Cells(14).Value.ToString) = 0 Then
                    DataGridView2.Rows(k).Cells(14).Value = ""
                End If
            Next
        End If


    End Sub

End Class
