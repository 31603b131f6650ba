Namespace Global.CheckBx
    ''' <summary>
    ''' The suite's check box (namespace and class as the forms name them): a CheckBox that also
    ''' keeps the AutoSendFocus mode and the CheckValue text the designers set.
    ''' </summary>
    Public Class CheckBx
        Inherits System.Windows.Forms.CheckBox

        Private mySendFocus As autoSendFocus
        Private myCheckValue As String = ""

        Public Property AutoSendFocus() As autoSendFocus
            Get
                Return mySendFocus
            End Get
            Set(ByVal value As autoSendFocus)
                mySendFocus = value
            End Set
        End Property

        Public Property CheckValue() As String
            Get
                Return myCheckValue
            End Get
            Set(ByVal value As String)
                myCheckValue = value
            End Set
        End Property
    End Class

    ''' <summary>The values the designers give CheckBx.AutoSendFocus.</summary>
    Public Enum autoSendFocus
        [False]
        [True]
        Active
        AllowStart
        ByTab
        Check
        Disable
        F
        Gheyre_Faal
        [GotFocus]
        NO
        NextOnEnter
        None
        NotAuto_Next_Down
        Send_UP_Down_Focus
        Space
        WithAllControls
        YES
        Ya
        có
        enter
        focus
        normalMode
        notFocus
        [on]
        فوکوس_میشود
    End Enum
End Namespace
