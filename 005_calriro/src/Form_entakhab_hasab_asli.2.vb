' Drives a selection form built on a Janus GridEX grid. Shown sets up the grid columns and
' checkboxes, then loads data through db_goroh_show. Key presses reload, choose or close.
' FormClosing clears sa and NoeA, and since F12 runs entakab before Close, that reset comes after
' entakab.
Imports Janus.Windows
Imports Janus.Windows.GridEX

Partial Public Class Form_entakhab_hasab_asli
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBoxX1 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents ch1 As System.Windows.Forms.CheckBox

    Dim s1 As String
    Dim s2 As String
    Public NoeA As String
    Private Sub Form_entakhab_hasab_asli_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
        sa = ""
        NoeA = ""
        Try
            DataGridView1.Focus()
            ' Any exception while resetting the grid is swallowed, so these lines never block
            ' closing.
            DataGridView1.Row = -2
            DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns.Item(1)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Form_entakhab_hasab1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F2 Then
            ' ShowDialog blocks, so db_goroh_show reloads only after Form_tarif_hasab closes.
            Form_tarif_hasab.ShowDialog()
            db_goroh_show()
        End If

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        If e.KeyCode = Keys.F12 Then
            entakab()
            Me.Close()
        End If
    End Sub

    Private Sub Form_entakhab_hasab_asli_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Form_Tanzimat1.Visible = True Then
        End If

    End Sub
    Private Sub Form_entakhab_hasab_Shown(ByVal sender As Object, ByVal e As System.EventArgs)
        If Form_Daftare_Vabaste1.Visible = False Then
            Me.CheckBoxX1.Visible = False
            Me.DataGridView1.RootTable.Columns(11).Visible = False
            ' Column 5 gets the 40 extra width left when column 11 is hidden (205 versus 165).
            Me.DataGridView1.RootTable.Columns(5).Width = 205
        Else
            Me.CheckBoxX1.Visible = True
            Me.DataGridView1.RootTable.Columns(11).Visible = True
            Me.DataGridView1.RootTable.Columns(5).Width = 165
        End If
        ' When NoeMali is 4, ch1 is forced checked and hidden so the user cannot change it.
        If NoeMali <> 4 Then : Me.ch1.Checked = False
        Else : Me.ch1.Checked = True : Me.ch1.Visible = False
        End If
        Me.CheckBoxX1.Checked = False
        ' s1 and s2 are cleared on each showing, before db_goroh_show runs.
        s1 = ""
        s2 = ""
        db_goroh_show()
    End Sub

End Class
