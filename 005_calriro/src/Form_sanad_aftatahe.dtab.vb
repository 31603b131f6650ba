Partial Class Form_sanad_aftatahe
    ' The prior year that sabt_k copies from (its sal_mali code), as the account picker keeps its
    ' own list; without it the name reached set_data.dtab, the signed-in user's rights row, which
    ' the copy replaced.
    Dim dtab As New DataTable
End Class
