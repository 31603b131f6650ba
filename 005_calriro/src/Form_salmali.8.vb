' Looks up a record in sal_mali by the number typed into TextBoxX1, within the scope of the form's
' code_a, code_sh, code_b, code_da and code_dy values. If a record is found, its columns fill the
' text boxes and the combo box is locked. If none is found, start and end dates are proposed from
' the year after the largest stored payan. The combo box is then loaded with names of records that
' end before that start date.
Imports System.Data.SqlClient

Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxX4 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX3 As calriro.fensaroTexbox.TextboxX_fensaro

    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click


    End Sub

    Private Sub TextBoxX1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxX1.TextChanged
        Dim dt As DataTable

        ' Val turns non-numeric text into 0, so the code goes into the SQL as a number. Single
        ' quotes in the string filters are doubled. Result columns are read by position.
        dt = objDbfunctions.FunQry("SELECT * FROM sal_mali  where code=" & Val(TextBoxX1.Text) & " and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            TextBoxX2.Text = Trim(dt.Rows(0)(1).ToString)
            TextBoxX3.Text = Trim(dt.Rows(0)(2).ToString)
            TextBoxX4.Text = Trim(dt.Rows(0)(3).ToString)
            ComboBox1.Text = Trim(dt.Rows(0)(4).ToString)
            ComboBox1.Enabled = False

        Else
            ComboBox1.Enabled = True
            TextBoxX2.Clear()
            Dim daTemp As SqlDataAdapter = New SqlDataAdapter
            Dim DsTemp As DataSet = New DataSet
            daTemp.SelectCommand = New SqlCommand()
            daTemp.SelectCommand.Connection = ClsFunction.setcon()
            ' Only the first four characters of max(payan) are used later, taken as the year.
            daTemp.SelectCommand.CommandText = "SELECT max(payan)FROM sal_mali  where code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' "
            daTemp.SelectCommand.CommandType = CommandType.Text
            Try
                daTemp.Fill(DsTemp, "sal_mali2")
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Clear()
                TextBoxX4.Clear()
            End Try

            Try

                ' This throws when the grid has no current row, so the error is swallowed.
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try

            Try

                ' For example, a max payan of "1400/12/29" gives 1401, so the start becomes
                ' "1401/01/01". Any failure in this block is ignored and leaves the boxes as they
                ' were.
                If DataGridView1.Rows.Count > 0 Then
                    TextBoxX3.Text = Trim(Val(Mid(DsTemp.Tables("sal_mali2").Rows(0)(0).ToString, 1, 4)) + 1) + "/01/01"
                    ' The end date is day 30 of month 12 only if ShamsiToMiladi turns it into a
                    ' valid date; otherwise day 29 is used.
                    If IsDate(ShamsiToMiladi(Trim(Val(Mid(DsTemp.Tables("sal_mali2").Rows(0)(0).ToString, 1, 4)) + 1) + "/12/30")) Then
                        TextBoxX4.Text = Trim(Val(Mid(DsTemp.Tables("sal_mali2").Rows(0)(0).ToString, 1, 4)) + 1) + "/12/30"

                    Else
                        TextBoxX4.Text = Trim(Val(Mid(DsTemp.Tables("sal_mali2").Rows(0)(0).ToString, 1, 4)) + 1) + "/12/29"

                    End If

                Else
                    TextBoxX3.Text = ""
                    TextBoxX4.Text = ""

                End If
            Catch ex As Exception

            End Try

            dtab = objDbfunctions.FunQry("SELECT name,code from sal_mali   where payan  < '" & Replace(Trim(TextBoxX3.Text), "'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' order by code", ClsFunction.DataType.DataTable)
            ComboBox1.Items.Clear()
            If dtab.Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To dtab.Rows.Count - 1
                    ComboBox1.Items.Add(Trim(dtab.Rows(i)(0).ToString))
                Next
                ComboBox1.SelectedIndex = ComboBox1.Items.Count - 1
            End If

        End If
        ' A zero or non-numeric entry, or one above 999999, is cleared. Clearing fires this
        ' handler again with empty text.
        If Val(TextBoxX1.Text) > 999999 Or Val(TextBoxX1.Text) = 0 Then
            TextBoxX1.Clear()
        End If
    End Sub

    Private Sub print()

    End Sub
End Class
