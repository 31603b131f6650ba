Imports fensaro

' The text box's rules, driven through the events its own code handles.
Public Class TextboxX_fensaroAllTests

    Private Class Box
        Inherits TextboxX_fensaroAll
        Public Function PressKeeps(ByVal c As Char) As Boolean
            Dim e As New KeyPressEventArgs(c)
            OnKeyPress(e)
            Return e.KeyChar = c
        End Function
        Public Sub DoEnter()
            OnEnter(EventArgs.Empty)
        End Sub
        Public Sub DoLeave()
            OnLeave(EventArgs.Empty)
        End Sub
    End Class

    <Fact>
    Public Sub RequiredFieldIsShadedWhileBlank()
        Dim t As New Box With {.NoeEjbariAll = NoeEjbariAll.Ejbari}
        t.Text = "x"
        Assert.Equal(Color.White, t.BackColor)
        t.Text = "  "
        Assert.Equal(Color.LemonChiffon, t.BackColor)
        Dim optional_ As New Box With {.NoeEjbariAll = NoeEjbariAll.GerEjbari}
        optional_.Text = ""
        Assert.Equal(Color.White, optional_.BackColor)
    End Sub

    <Fact>
    Public Sub SeparatorsGroupDigitsAndKeepTheNumberInTag()
        Dim t As New Box With {.TypeAll = TypeAll.separators}
        t.Text = "1234567"
        Assert.Equal("1,234,567", t.Text)
        Assert.Equal(1234567.0, CDbl(t.Tag))
        t.Text = "1,234,5678"
        Assert.Equal("12,345,678", t.Text)
    End Sub

    <Fact>
    Public Sub ShamsiDateIsShapedAndAnImpossibleOneClearedOnLeave()
        Dim t As New Box With {.TypeAll = TypeAll.shamsi_date}
        t.DoEnter()
        Assert.Equal(10, t.MaxLength)
        t.Text = "14020115"
        Assert.Equal("1402/01/15", t.Text)
        t.Text = "14021340"
        Assert.Equal("1402/13/40", t.Text)
        t.DoLeave()
        Assert.Equal("", t.Text)
        t.Text = "1403/12/30"
        t.DoLeave()
        Assert.Equal("1403/12/30", t.Text)
        t.Text = "1403/12/30"
        t.DoLeave()
        Assert.Equal("1403/12/30", t.Text)
    End Sub

    <Fact>
    Public Sub NumericTypesAcceptOnlyDigits()
        Dim t As New Box With {.TypeAll = TypeAll.Numeric}
        Assert.False(t.PressKeeps("a"c))
        Assert.False(t.PressKeeps("0"c))
        Assert.True(t.PressKeeps("5"c))
        Assert.True(t.PressKeeps(ChrW(8)))
        Dim z As New Box With {.TypeAll = TypeAll.NumericBaSefr}
        Assert.True(z.PressKeeps("0"c))
        Dim p As New Box With {.TypeAll = TypeAll.Normal_Persian}
        Assert.True(p.PressKeeps("a"c))
    End Sub

    ' The forms set the modes under other names of TypeAll; each name acts as the mode it stands for.
    <Fact>
    Public Sub FormsNamesOfTheModesActAsTheModes()
        Dim code As New Box With {.TypeAll = TypeAll.number}
        Assert.False(code.PressKeeps("a"c))
        Assert.True(code.PressKeeps("0"c))
        Dim signIn As New Box With {.TypeAll = TypeAll.Numeric_Onvan}
        Assert.False(signIn.PressKeeps("x"c))
        Dim amount As New Box With {.TypeAll = TypeAll.Money}
        amount.Text = "2500000"
        Assert.Equal("2,500,000", amount.Text)
        Dim day As New Box With {.TypeAll = TypeAll.YearMonthDay}
        day.Text = "14030101"
        Assert.Equal("1403/01/01", day.Text)
    End Sub

    ' Tarikh stands on the forms' dates, years and names alike and keeps no mode: a year the code
    ' puts in a four-character box and the workshop name stay as set, where the date mode spoils both.
    <Fact>
    Public Sub TarikhBoxesKeepTheYearsAndNamesTheFormsPutThere()
        Dim year As New Box With {.TypeAll = TypeAll.Tarikh, .MaxLength = 4}
        year.DoEnter()
        year.Text = "1403"
        year.DoLeave()
        Assert.Equal("1403", year.Text)
        Assert.Equal(4, year.MaxLength)
        Dim workshop As New Box With {.TypeAll = TypeAll.Tarikh}
        workshop.Text = "کارگاه مرکزی"
        workshop.DoLeave()
        Assert.Equal("کارگاه مرکزی", workshop.Text)
        Dim asDate As New Box With {.TypeAll = TypeAll.shamsi_date}
        asDate.Text = "1403"
        Assert.NotEqual("1403", asDate.Text)
        asDate.Text = "کارگاه مرکزی"
        Assert.Equal("", asDate.Text)
    End Sub
End Class
