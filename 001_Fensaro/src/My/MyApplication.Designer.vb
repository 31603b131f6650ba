Namespace My

    ' The program starts on its sign-in window; signing in hides it and opens the main window,
    ' which ends the program when it closes.
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Global.fensaro.GridBinding.Install()
            Me.MainForm = Global.Fensaro.Frm_vorod
        End Sub

    End Class

End Namespace
