' Fills a grid from the shared table and splits each row's signed mande into two unsigned columns.
' It then totals those columns into two text boxes. db_show runs only when ButtonX1 is clicked.
' When the form is shown, the grid is unbound and the totals are cleared, so nothing appears until
' the button is pressed. The context menu opens ledger dialogs chosen by which other forms are
' visible and by the combo selection on Form_Taraze_Vabaste_Hesab.
Option Compare Text

Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_Show_Taraz2
    Inherits System.Windows.Forms.Form

    Sub db_show()


        Try
            DataGridView1.DataSource = Nothing

        Catch ex As Exception

        End Try

        Me.TextBoxX2.Clear()
        Me.TextBoxX7.Clear()
       
        ' The grid is bound to table after reset_table runs, so it shows the table's state as of
        ' that call.
        reset_table()
        Dim DataGridViewCellStyle2 As DataGridViewCellStyle
        DataGridViewCellStyle2 = New DataGridViewCellStyle
        DataGridViewCellStyle2.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2

        DataGridView1.DataSource = Nothing
        ' Turning off auto-generation keeps the designer's columns. Columns 2 and 3 get no
        ' DataPropertyName and are filled by the loop below.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = table

        DataGridView1.Columns(0).DataPropertyName = "code_hk"
        DataGridView1.Columns(1).DataPropertyName = "name_k"
        DataGridView1.Columns(4).DataPropertyName = "mande"
        DataGridView1.Columns(5).DataPropertyName = "code_g"
        DataGridView1.Columns(6).DataPropertyName = "code_k"
        DataGridView1.Columns(7).DataPropertyName = "code_m"
        DataGridView1.Columns(8).DataPropertyName = "code_t"
        DataGridView1.Columns(9).DataPropertyName = "code_goroh"
        DataGridView1.Columns(10).DataPropertyName = "code_zirgoroh"
        DataGridView1.Columns(11).DataPropertyName = "code_t2"
        DataGridView1.Columns(12).DataPropertyName = "code_m1"
        DataGridView1.Columns(13).DataPropertyName = "code_m2"
        DataGridView1.Columns(14).DataPropertyName = "code_m3"
        Dim bd, bc As Decimal
        bc = 0
        bd = 0
        ' With no rows both totals stay 0 and the text boxes stay empty.
        If DataGridView1.Rows.Count > 0 Then


            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                ' A positive mande goes to column 2 and zeroes column 3. Zero or negative goes to
                ' column 3 as an absolute value. For example, -150 gives column 3 = 150 and column
                ' 2 = 0, and 0 leaves both at 0.
                If CDec(DataGridView1.Rows(i).Cells(4).Value.ToString) > 0 Then
                    DataGridView1.Rows(i).Cells(2).Value = Math.Abs(CDec(DataGridView1.Rows(i).Cells(4).Value.ToString))
                    DataGridView1.Rows(i).Cells(3).Value = 0
                Else
                    DataGridView1.Rows(i).Cells(3).Value = Math.Abs(CDec(DataGridView1.Rows(i).Cells(4).Value.ToString))
                    DataGridView1.Rows(i).Cells(2).Value = 0
                End If

                ' Column 2 sums into bc, shown in TextBoxX7, and column 3 sums into bd, shown in
                ' TextBoxX2. For example, mandes 200 and -50 give bc = 200 and bd = 50.
                bc += CDec(DataGridView1.Rows(i).Cells(2).Value.ToString)
                bd += CDec(DataGridView1.Rows(i).Cells(3).Value.ToString)
            Next


        End If
        Me.TextBoxX7.Text = bc
        Me.TextBoxX2.Text = bd

    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        db_show()
    End Sub

    Private Sub Form_Show_Taraz2_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Form_Taraze_Vabaste_Hesab.Visible Then
        End If

        ' Any exception from unbinding is ignored so the text boxes below are still cleared.
        Try
            DataGridView1.DataSource = Nothing

        Catch ex As Exception

        End Try

        Me.TextBoxX2.Clear()
        Me.TextBoxX7.Clear()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Me.DataGridView1.Rows.Count > 0 Then
            ' These checks are independent, so more than one dialog can open one after another.
            ' SelectedIndex 0 picks Form_Daftare_Kol11, 1 picks Form_Daftare_Moen, and 2 or 3 pick
            ' Form_Daftare_Tafsili.
            If Form_Taraze_Kol.Visible Or (Form_Taraze_Vabaste_Hesab.Visible And Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 0) Then
                Form_Daftare_Kol11.ShowDialog()
            End If
            If Form_Taraze_Moein.Visible Or (Form_Taraze_Vabaste_Hesab.Visible And Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 1) Then
                Form_Daftare_Moen.ShowDialog()
            End If
            If Form_Taraze_Tafzili.Visible Or (Form_Taraze_Vabaste_Hesab.Visible And (Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 2 Or Form_Taraze_Vabaste_Hesab.ComboBox1.SelectedIndex = 3)) Then
                Form_Daftare_Tafsili.ShowDialog()
            End If
            If Form_Taraze_Vabaste11.Visible Then
                ' ShowDialog blocks, so the Tag is passed in only for the dialog's lifetime and
                ' reset to "0" once it closes.
                Form_Daftare_Vabaste1.Tag = Form_Taraze_Vabaste11.Tag
                Form_Daftare_Vabaste1.ShowDialog()
                Form_Daftare_Vabaste1.Tag = "0"
            End If
           
        End If
    End Sub


End Class
