Partial Class Form_entakhab_hasab_asli
    ' The picker's list (db_goroh_show fills it, its grid shows it), as its siblings keep theirs;
    ' without it the name reached set_data.dtab, the signed-in user's rights row, which the list
    ' replaced.
    Dim dtab As New DataTable
End Class
