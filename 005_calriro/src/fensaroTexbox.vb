' calriro's names for the suite's text box: the designers here create
' calriro.fensaroTexbox.TextboxX_fensaro and set its "type"; the control itself is
' 004's fensaro.TextboxX_fensaroAll, and "type" picks its TypeAll.
Namespace fensaroTexbox

    Public Enum type
        Normal
        separators
        Numeric
        shamsi_date
    End Enum

    Public Class TextboxX_fensaro
        Inherits fensaro.TextboxX_fensaroAll

        Private myType As fensaroTexbox.type

        Public Property type() As fensaroTexbox.type
            Get
                Return myType
            End Get
            Set(ByVal value As fensaroTexbox.type)
                myType = value
                Select Case value
                    Case fensaroTexbox.type.separators : TypeAll = fensaro.TypeAll.separators
                    Case fensaroTexbox.type.Numeric : TypeAll = fensaro.TypeAll.Numeric
                    Case fensaroTexbox.type.shamsi_date : TypeAll = fensaro.TypeAll.shamsi_date
                    Case Else : TypeAll = fensaro.TypeAll.Normal_Persian
                End Select
            End Set
        End Property
    End Class

End Namespace

Namespace chekadTexbox

    Public Enum type
        Normal
        shamsi_date
    End Enum

    ' The same control under its other name; "type" offers only plain text and dates.
    Public Class TextboxX_chekad
        Inherits fensaro.TextboxX_fensaroAll

        Private myType As chekadTexbox.type

        Public Property type() As chekadTexbox.type
            Get
                Return myType
            End Get
            Set(ByVal value As chekadTexbox.type)
                myType = value
                If value = chekadTexbox.type.shamsi_date Then
                    TypeAll = fensaro.TypeAll.shamsi_date
                Else
                    TypeAll = fensaro.TypeAll.Normal_Persian
                End If
            End Set
        End Property
    End Class

End Namespace
