Option Compare Text
Public Class Form_entakhab_Soft
    Public noe As Integer
    Dim dtab As New DataTable
    Private s1 As String
    Private s2 As String
    Public test_entakhab As Boolean
    ''' <summary>
    ''' Button1 is the form's CancelButton, so Esc also lands here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
    Public Sub reset()
        db_show()
        Try
            Me.ActiveControl = DataGridView1
            ' With no rows, Rows(0) throws. The empty catch then leaves the grid with no current
            ' cell.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
        s1 = ""
        s2 = ""
        
    End Sub
    Private Sub db_show()
        Try
            ' The query only supplies the two columns, "name" and a bit column "e", which the
            ' Rows.Add calls below and the bindings at the end rely on. Any rows it returns are
            ' listed before the fixed product names.
            dtab = objDbfunctions.FunQry("select name_b as name ,cast('0' as bit ) as e from  bank where code_b='-1000'  ", ClsFunction.DataType.DataTable)
            ' Values go in column order: the product name, then the unchecked selection flag.
            dtab.Rows.Add("مالی شهرداری", False)
            dtab.Rows.Add("مالی سازمان", False)
            dtab.Rows.Add("مالی دهیاری", False)
            dtab.Rows.Add("مالی", False)
            dtab.Rows.Add("حقوق دستمزد", False)
            dtab.Rows.Add("دبیرخانه", False)
            dtab.Rows.Add("دریافت", False)
            dtab.Rows.Add("درآمد", False)
            dtab.Rows.Add("انبار و اموال", False)
            dtab.Rows.Add("بودجه شهرداری", False)
            dtab.Rows.Add("اطلاعات دهیاری", False)
            dtab.Rows.Add("دوسطحی", False)
            dtab.Rows.Add("فروشگاهی", False)
            dtab.Rows.Add("مالی شورا و بودجه", False)
            dtab.Rows.Add("اطلاعات دهیاری", False)
            dtab.Rows.Add("اطلاعات دهیاری و دبیرخانه", False)
            dtab.Rows.Add("پرداخت", False)
            dtab.Rows.Add("مالی دهیاری وب", False)
            dtab.Rows.Add("خزانه داری تا7", False)
            dtab.Rows.Add("خزانه داری8", False)
            dtab.Rows.Add("صورت ریز اقلام", False)
            dtab.Rows.Add("مالی شورا و بودجه بخش", False)
            dtab.Rows.Add("سامانه مودیان", False)
            DataGridView1.DataSource = Nothing
            ' AutoGenerateColumns must be off before the table is bound. Otherwise the grid would
            ' add its own "name" and "e" columns beside the two designer columns.
            DataGridView1.AutoGenerateColumns = False
            DataGridView1.DataSource = dtab
            ' Index 0 is Column7 (name) and index 1 is Column1 (check box), following the
            ' designer's AddRange order.
            DataGridView1.Columns(0).DataPropertyName = "name"
            DataGridView1.Columns(1).DataPropertyName = "e"
            Dim alternateRows As New DataGridViewCellStyle
            alternateRows.BackColor = Color.WhiteSmoke
            Me.DataGridView1.AlternatingRowsDefaultCellStyle = alternateRows
            Try
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub Form_Entekhabe_Deh_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


    End Sub

    Private Sub Form_Entekhabe_Deh_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
     
        ' Every way of closing runs this, including Esc, Button1 and the close box. So any checked
        ' row is written out even when the dialog is cancelled.
        entakhab()
    End Sub

    Private Sub Form_Tarif_Sharh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        test_entakhab = False
    End Sub
    Private Sub entakhab()
        Try
            Try
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            ' The current row wins if it is checked; otherwise the first checked row from the top
            ' wins. Later checks are ignored, and if nothing is checked tt1 keeps its old text.
            If DataGridView1.CurrentRow IsNot Nothing AndAlso DataGridView1.CurrentRow.Cells(1).Value = True Then
                Frm_ListMostariyan.tt1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Exit Sub
            End If
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(i).Cells(1).Value = True Then
                    Frm_ListMostariyan.tt1.Text = Trim(DataGridView1.Rows(i).Cells(0).Value.ToString)
                    Exit Sub
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        entakhab()
        Try
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            DataGridView1.CurrentRow.Cells(1).Value = True
            ' EndEdit commits the check so entakhab can read it. The current row is written even
            ' if an earlier row is already checked.
            DataGridView1.EndEdit()
            entakhab()
            Try
                Me.Close()
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Try
                DataGridView1.CurrentRow.Cells(1).Value = True
                DataGridView1.EndEdit()
                entakhab()
                Try
                    Me.Close()
                Catch ex As Exception
                End Try
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = System.Windows.Forms.Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True
            End If
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        db_show()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, BindingNavigator1.KeyUp
        ' Unlike Enter and double-click, F12 does not check the current row. Only rows the user
        ' already ticked count.
        If e.KeyCode = System.Windows.Forms.Keys.F12 Then
            entakhab()
            Try
                Me.Close()
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = System.Windows.Forms.Keys.F11 Then
          
        End If
    End Sub


  

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
        Catch ex As Exception
        End Try
    End Sub
End Class
