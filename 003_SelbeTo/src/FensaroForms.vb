''' <summary>
''' The main program's windows these reports open (about, users, password change, restore,
''' licence), each kept as one instance the way the program's own windows are: a disposed window
''' is made again on next use.
''' </summary>
Public Module FensaroForms
    Private mDarbare As Fensaro.Frm_darbare
    Private mKUser As Fensaro.Frm_K_User
    Private mRamz As Fensaro.Frm_takheir_ramze_karbar
    Private mRestore As Fensaro.Frm_Restore
    Private mTest As Fensaro.Frm_test_karbar

    Public ReadOnly Property Frm_darbare() As Fensaro.Frm_darbare
        Get
            If mDarbare Is Nothing OrElse mDarbare.IsDisposed Then mDarbare = New Fensaro.Frm_darbare
            Return mDarbare
        End Get
    End Property

    Public ReadOnly Property Frm_K_User() As Fensaro.Frm_K_User
        Get
            If mKUser Is Nothing OrElse mKUser.IsDisposed Then mKUser = New Fensaro.Frm_K_User
            Return mKUser
        End Get
    End Property

    Public ReadOnly Property Frm_takheir_ramze_karbar() As Fensaro.Frm_takheir_ramze_karbar
        Get
            If mRamz Is Nothing OrElse mRamz.IsDisposed Then mRamz = New Fensaro.Frm_takheir_ramze_karbar
            Return mRamz
        End Get
    End Property

    Public ReadOnly Property Frm_Restore() As Fensaro.Frm_Restore
        Get
            If mRestore Is Nothing OrElse mRestore.IsDisposed Then mRestore = New Fensaro.Frm_Restore
            Return mRestore
        End Get
    End Property

    Public ReadOnly Property Frm_test_karbar() As Fensaro.Frm_test_karbar
        Get
            If mTest Is Nothing OrElse mTest.IsDisposed Then mTest = New Fensaro.Frm_test_karbar
            Return mTest
        End Get
    End Property
End Module
