' Attaches a handler to the MaMoriyat table's row-changing event in this typed dataset.
Partial Class DataSetMamoriyat
    Partial Class MaMoriyatDataTable

        ''' <summary>
        ''' Fires before each row change commits; the empty body changes nothing.
        ''' </summary>
        Private Sub MaMoriyatDataTable_MaMoriyatRowChanging(ByVal sender As System.Object, ByVal e As MaMoriyatRowChangeEvent) Handles Me.MaMoriyatRowChanging

        End Sub

    End Class

End Class
