' Enables or clears the hour, minute and date boxes according to the basis held in mabna, using
' TextBoxX5's enabled state as the master switch for every box that stays usable. Each change to
' TextBoxX5's text reruns mande, and the toolbar button closes the form.
Partial Public Class D_Frm_Av_Morakhasi_Mojavez
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Boxes the basis keeps follow TextBoxX5.Enabled, so a disabled TextBoxX5 leaves none of them
    ''' enabled; boxes the basis rules out are also cleared so stale values are not kept.
    ''' </summary>
    Private Sub set_mabna()
        If mabna <> "" Then
            ' A non-empty mabna matching none of these cases leaves every box's state unchanged.
            Select Case mabna
                Case "روز/ساعت/دقیقه"
                    mm_az.Enabled = TextBoxX5.Enabled
                    mm_ta.Enabled = TextBoxX5.Enabled
                    hh_az.Enabled = TextBoxX5.Enabled
                    hh_ta.Enabled = TextBoxX5.Enabled
                    in_date.Enabled = TextBoxX5.Enabled
                    date_start.Enabled = TextBoxX5.Enabled
                    date_end.Enabled = TextBoxX5.Enabled
                ' This basis needs no date range, so both range boxes are emptied and locked.
                Case "ساعت / دقیقه"
                    mm_az.Enabled = TextBoxX5.Enabled
                    mm_ta.Enabled = TextBoxX5.Enabled
                    hh_az.Enabled = TextBoxX5.Enabled
                    hh_ta.Enabled = TextBoxX5.Enabled
                    in_date.Enabled = TextBoxX5.Enabled
                    date_start.Clear()
                    date_start.Enabled = False
                    date_end.Clear()
                    date_end.Enabled = False
                ' This basis uses only the date range, so the hour, minute and in_date boxes are
                ' locked and emptied.
                Case "روز"
                    mm_az.Enabled = False
                    mm_ta.Enabled = False
                    hh_az.Enabled = False
                    hh_ta.Enabled = False
                    in_date.Enabled = False
                    mm_az.Clear()
                    mm_ta.Clear()
                    hh_az.Clear()
                    hh_ta.Clear()
                    in_date.Clear()
                    date_start.Enabled = TextBoxX5.Enabled
                    date_end.Enabled = TextBoxX5.Enabled
            End Select
        Else
            ' An empty mabna treats all seven boxes as usable.
            mm_az.Enabled = TextBoxX5.Enabled
            mm_ta.Enabled = TextBoxX5.Enabled
            hh_az.Enabled = TextBoxX5.Enabled
            hh_ta.Enabled = TextBoxX5.Enabled
            in_date.Enabled = TextBoxX5.Enabled
            date_start.Enabled = TextBoxX5.Enabled
            date_end.Enabled = TextBoxX5.Enabled
        End If
    End Sub

    Private Sub TextBoxX5_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX5.TextChanged
        ' Runs on every text change, including changes made from code, not only typing.
        mande()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Close()
    End Sub
End Class
