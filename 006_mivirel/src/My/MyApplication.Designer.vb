Namespace My

    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Global.fensaro.GridBinding.Install()
            ' Started on its own, as Fensaro's sign-in does: the warehouse database is "mivirel".
            If Global.Fensaro.set_data.DatabaseNameAnbar = "" Then Global.Fensaro.set_data.DatabaseNameAnbar = "mivirel"
            Me.MainForm = Global.mivirel.Form_voroda
        End Sub

    End Class

End Namespace
