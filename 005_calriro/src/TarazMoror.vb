' Attaches an empty row-changing handler to the nested TarazNDataTable.
Partial Class TarazMoror
    Partial Class TarazNDataTable

        ''' <summary>
        ''' Raised before a row change commits; the empty body allows every change.
        ''' </summary>
        Private Sub TarazNDataTable_TarazNRowChanging(ByVal sender As System.Object, ByVal e As TarazNRowChangeEvent) Handles Me.TarazNRowChanging

        End Sub

    End Class
End Class
