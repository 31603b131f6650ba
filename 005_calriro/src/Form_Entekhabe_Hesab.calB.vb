Option Compare Text

Partial Public Class Form_Entekhabe_Hesab

    ''' <summary>
    ''' Shows one list of the chart in the grid, filtered by s2 (the name typed in TextBox2). The
    ''' lists and their column order are those of Form_Entekhabe_Hesab_koli, which entakab reads
    ''' by position.
    ''' </summary>
    Private Sub show_list(ByVal kind As String)
        Dim dt As DataTable = Form_Entekhabe_Hesab_koli.HesabList(kind, s2)
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = dt
    End Sub

    Private Sub db_goroh_show()
        show_list("g")
    End Sub

    Private Sub db_kol_show()
        show_list("k")
    End Sub

    Private Sub db_moein_show()
        show_list("m")
    End Sub

    Private Sub db_tafsili_show()
        show_list("t1")
    End Sub

    Private Sub db_tafsili2_show()
        show_list("t2")
    End Sub

    Private Sub groh_vabaste()
        show_list("gv")
    End Sub

    Private Sub zir_groh_vabaste()
        show_list("zgv")
    End Sub

    Private Sub markaz_hazine()
        show_list("mh")
    End Sub

End Class
