' Ties the form's tab strip to its reset routine, so changing the selected tab in TabControl1
' triggers a reset.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports TextboxX_chekadAll
Imports comboBox_chekad900411
Imports Fensaro
Imports Bravara

Partial Public Class Form_Ep_Taviz_Cod_V2
    Inherits System.Windows.Forms.Form

    Private Sub TabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        ' Runs on every tab switch, whichever tab is now selected, because the handler never reads
        ' sender or e.
        reset()
    End Sub

End Class
