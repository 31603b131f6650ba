' Shows the transmission records for the fiscal year in salmali as a list of decrypted values in
' DataGridView1, and keeps the largest one in MaxDate. On first display the form ticks c1 and then
' calls dbshow, so the first list is filtered on code_dy 'k'; with c1 unticked it filters on the
' current code_dy. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Imports System.Data.OleDb
Imports System.Security
Imports System.Security.Cryptography
Imports System.Text

Partial Public Class Form_ٍErsal
    Inherits System.Windows.Forms.Form

    Sub dbshow()
        Dim a, b, d As DataGridViewCellStyle
        Dim vdate As String
        Dim dt As New DataTable
        Dim str As String
        Dim i As Integer
        If c1.Checked = True Then
            ' Doubling single quotes keeps salmali a literal inside the SQL text.
            str = " where code_dy='k'  and SalErsal='" & Replace(salmali, "'", "''") & "' "
        Else
            str = " where code_dy='" & Replace(code_dy, "'", "''") & "'   and SalErsal='" & Replace(salmali, "'", "''") & "' "
        End If

        dt = objDbfunctions.FunQry(" SELECT *FROM transmission  " & str, ClsFunction.DataType.DataTable)

        ' Resetting MaxDate to empty lets the first decrypted row always become the maximum.
        MaxDate = ""
        DataGridView1.Rows.Clear()
        If dt.Rows.Count > 0 Then

            For i = 0 To dt.Rows.Count - 1

                ' Each row's first column is read as bytes, decoded as UTF-8 and passed through
                ' Form_Tanzimat1.TextBox1, whose trimmed text is decrypted with key "a".
                Dim tx() As Byte = dt.Rows(i).Item(0)
                Form_Tanzimat1.TextBox1.Text = System.Text.Encoding.UTF8.GetString(tx)
                vdate = Encrypt1.DecryptText(Form_Tanzimat1.TextBox1.Text.Trim, "a")
                DataGridView1.Rows.Add(vdate)
                ' This is a text comparison, character by character, so "9" counts as greater than
                ' "10".
                If vdate >= MaxDate Then
                    MaxDate = vdate
                End If

            Next
        End If
        DataGridView1.AutoGenerateColumns = False
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = True

        End If

        d = New DataGridViewCellStyle
        d.Alignment = DataGridViewContentAlignment.BottomRight
        a = New DataGridViewCellStyle
        a.BackColor = Color.WhiteSmoke

        DataGridView1.AlternatingRowsDefaultCellStyle = a
        b = New DataGridViewCellStyle
        b.Format = "c"
        b.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Rows(0) throws when no rows were loaded, and the empty Catch ignores that.
        Try

            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception
        End Try

    End Sub
    Private Sub Form_ٍErsal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "                         ارسال اطلاعات  سال " & salmali
        ' Only code 110 leaves ToolStripButton2 visible.
        If code = 110 Then
        Else
            ToolStripButton2.Visible = False
        End If
    End Sub

    Private Sub Form9_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        c1.Checked = True
        dbshow()
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Me.DataGridView1.CurrentRow.Selected = True
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Any exception here, such as when there is no current row, is ignored.
        Try
            Me.DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' SplashScreen1 opens modally with noe set to 9.
        SplashScreen1.noe = 9
        SplashScreen1.ShowDialog()

    End Sub

End Class
