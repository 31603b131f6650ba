Namespace My

    ''' <summary>
    ''' SelbeTo started on its own: the sign-in form (with the licence check) is the startup form;
    ''' the program ends when it closes. An error that escapes the start (as the licence check's
    ''' volume-serial call where kernel32 is missing, under Mono) ends the program there.
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = False
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.SelbeTo.Frm_vorod
        End Sub

    End Class

End Namespace
