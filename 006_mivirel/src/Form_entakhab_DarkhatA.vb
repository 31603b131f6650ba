Imports System.Data.SqlClient

''' <summary>
''' The purchase-request picker the receipts (and the other documents) open with F1 on a line's
''' request column: the lines of the year's registered purchase requests (view Darkhastkharid),
''' the request number in column 1 (GridEX1.CurrentRow.Cells(1), as the purchase request form reads
''' it). Enter or a double click takes the chosen line into the current line of the open goods or
''' asset receipt: the request and its line (code_gKh, rKh, salmaliKh, sh_darkhast), the item and
''' its quantity.
''' </summary>
Public Class Form_entakhab_DarkhatA
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridEX1 As New Janus.Windows.GridEX.GridEX With {.Dock = DockStyle.Fill}

    Public Sub New()
        Controls.Add(GridEX1)
        Name = "Form_entakhab_DarkhatA"
        Text = "انتخاب درخواست خرید"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub Form_entakhab_DarkhatA_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim da As New SqlDataAdapter("SELECT salmali,code_g,r,code_k,name2,tadad,vahad,code_g_k,code_m_k FROM Darkhastkharid where salmali=@salmali and sabt=1 and r is not null order by code_g,r", Form_voroda.con)
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim dt As New DataTable
        da.Fill(dt)
        GridEX1.DataSource = dt
    End Sub

    Private Sub entekhab()
        Dim satr As Janus.Windows.GridEX.GridEXRow = GridEX1.CurrentRow
        If satr Is Nothing Then Exit Sub
        ' The receipt whose line asked for the request: the goods receipt (noe a) or the asset receipt (noe b).
        Dim grid As DataGridView = Nothing, anbar As String = "", code_g As String = "", noe As String = ""
        If Form_Gabz_Anbar_riyali1.Visible Then
            grid = Form_Gabz_Anbar_riyali1.DataGridView1 : anbar = Form_Gabz_Anbar_riyali1.TextBox7.Text : code_g = Form_Gabz_Anbar_riyali1.TextBox1.Text : noe = "a"
        ElseIf Form_Gabz_Anbar_riyali_amvalSanad1.Visible Then
            grid = Form_Gabz_Anbar_riyali_amvalSanad1.DataGridView1 : anbar = Form_Gabz_Anbar_riyali_amvalSanad1.TextBox7.Text : code_g = Form_Gabz_Anbar_riyali_amvalSanad1.TextBox1.Text : noe = "b"
        End If
        If grid IsNot Nothing AndAlso grid.CurrentRow IsNot Nothing Then
            Dim cmd As New SqlCommand(" update g_anbar2 set code_gKh=@code_gKh,rKh=@rKh,salmaliKh=@salmaliKh,sh_darkhast=@code_gKh,code_k=@code_k,code_g_k=@code_g_k,code_m_k=@code_m_k,tadad=@tadad where salmali=@salmali and code_a=@code_a and code_g=@code_g and noe=@noe and r=@r", Form_voroda.con)
            cmd.Parameters.AddWithValue("@salmaliKh", Val(satr.Cells(0).Value & ""))
            cmd.Parameters.AddWithValue("@code_gKh", Val(satr.Cells(1).Value & ""))
            cmd.Parameters.AddWithValue("@rKh", Val(satr.Cells(2).Value & ""))
            cmd.Parameters.AddWithValue("@code_k", Val(satr.Cells(3).Value & ""))
            cmd.Parameters.AddWithValue("@tadad", Val(satr.Cells(5).Value & ""))
            cmd.Parameters.AddWithValue("@code_g_k", Val(satr.Cells(7).Value & ""))
            cmd.Parameters.AddWithValue("@code_m_k", Val(satr.Cells(8).Value & ""))
            cmd.Parameters.AddWithValue("@salmali", Val(Form_main.TextBox5.Text))
            cmd.Parameters.AddWithValue("@code_a", Val(anbar))
            cmd.Parameters.AddWithValue("@code_g", Val(code_g))
            cmd.Parameters.AddWithValue("@noe", noe)
            cmd.Parameters.AddWithValue("@r", Val(grid.CurrentRow.Cells(0).Value & ""))
            cmd.ExecuteNonQuery()
            If noe = "a" Then Form_Gabz_Anbar_riyali1.db_show() Else Form_Gabz_Anbar_riyali_amvalSanad1.db_show()
        End If
        Close()
    End Sub

    Private Sub GridEX1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles GridEX1.CellDoubleClick
        entekhab()
    End Sub

    Private Sub GridEX1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles GridEX1.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : entekhab()
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
