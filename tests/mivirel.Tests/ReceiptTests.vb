Imports System.Reflection
Imports mivirel

' The receipt window (Form_daryaft_a): a new receipt typed in as its user does.
Public Class ReceiptTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    ''' <summary>Types text into a box key by key: its key filter (KeyPress) first, then the character at the caret.</summary>
    Private Shared Sub Type(box As TextBox, text As String)
        For Each ch As Char In text
            Dim e As New KeyPressEventArgs(ch)
            GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {e})
            If Not e.Handled AndAlso e.KeyChar <> ControlChars.NullChar Then
                box.SelectionStart = box.TextLength
                box.SelectionLength = 0
                box.SelectedText = CStr(e.KeyChar)
            End If
            Application.DoEvents()
        Next
    End Sub

    <Fact>
    Public Sub ACashAmountTypedWithADecimalPointIsSavedAsTyped()
        Records.Base()
        For Each t In {"daryaft1", "daryaft2"}
            Sql("delete from " & t & " where salmali=@p0", CInt(Year))
        Next
        Dim shown As String = Nothing
        Dim msg = Answer()
        Try
            Dim f = DefaultForm("Form_daryaft_a")
            Display(f)
            Try
                ' A new receipt: 1500.0 in cash (the box's key filter lets the point through), a
                ' description, then Enter, which saves the receipt's header.
                Type(CType(Member(f, "TextBox12"), TextBox), "1500.0")
                shown = Txt(f, "TextBox12")
                Type(CType(Member(f, "TextBox13"), TextBox), "نقد")
                Press(Member(f, "TextBox13"), Keys.Enter)
            Finally
                f.Close()
            End Try
        Finally
            msg.Stop()
        End Try
        Assert.Equal(1500.0, Val(Replace(shown, ",", "")))
        Assert.Equal(1500, CInt(Sql("select vaghe_nagde from daryaft1 where salmali=@p0 and code_d=1", CInt(Year))))
    End Sub

    <Fact>
    Public Sub TypingAReceiptNumberMakesNoReceiptForItsFirstDigits()
        Records.Base()
        For Each t In {"daryaft1", "daryaft2"}
            Sql("delete from " & t & " where salmali=@p0", CInt(Year))
        Next
        Dim msg = Answer()
        Try
            Dim f = DefaultForm("Form_daryaft_a")
            Display(f)
            Try
                ' The number 12 typed into the number box, each key pressed and released, then Enter.
                Dim box = CType(Member(f, "TextBox1"), TextBox)
                For Each key In {Keys.D1, Keys.D2}
                    Type(box, ChrW(AscW("0"c) + (key - Keys.D0)))
                    GetType(Control).GetMethod("OnKeyUp", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(box, {New KeyEventArgs(key)})
                Next
                Press(box, Keys.Enter)
            Finally
                f.Close()
            End Try
        Finally
            msg.Stop()
        End Try
        Assert.Equal(0, CInt(Sql("select count(*) from daryaft1 where salmali=@p0 and code_d=1", CInt(Year))))
    End Sub

    <Fact>
    Public Sub AReceiptWhoseHeaderIsRefusedLeavesThePreviousReceiptAlone()
        Records.Base()
        For Each t In {"daryaft1", "daryaft2"}
            Sql("delete from " & t & " where salmali=@p0", CInt(Year))
        Next
        Dim seen As New List(Of String)
        Dim msg = Answer(seen)
        Try
            ' Receipt 1: 1500 in cash, saved with Enter.
            Dim f = DefaultForm("Form_daryaft_a")
            Display(f)
            Try
                Type(CType(Member(f, "TextBox12"), TextBox), "1500")
                Type(CType(Member(f, "TextBox13"), TextBox), "نقد")
                Press(Member(f, "TextBox13"), Keys.Enter)
            Finally
                ' The window keeps an unregistered receipt open; a new window is opened for the next one.
                f.Close()
                If f.Visible Then f.Hide()
                Forget("Form_daryaft_a")
            End Try
            ' A new receipt of 2000 whose description is longer than its 500-character column: the
            ' header is refused. The description is then shortened and Enter pressed again.
            f = DefaultForm("Form_daryaft_a")
            Display(f)
            Try
                Type(CType(Member(f, "TextBox12"), TextBox), "2000")
                SetText(f, "TextBox13", New String("ت"c, 501))
                Press(Member(f, "TextBox13"), Keys.Enter)
                SetText(f, "TextBox13", "چک")
                Press(Member(f, "TextBox13"), Keys.Enter)
            Finally
                f.Close()
                If f.Visible Then f.Hide()
                Forget("Form_daryaft_a")
            End Try
        Finally
            msg.Stop()
        End Try
        ' Receipt 2 holds the new receipt, receipt 1 keeps its one cheque line, and the refusal was shown.
        Assert.Equal(2000, CInt(Sql("select vaghe_nagde from daryaft1 where salmali=@p0 and code_d=2", CInt(Year))))
        Assert.Equal(1500, CInt(Sql("select vaghe_nagde from daryaft1 where salmali=@p0 and code_d=1", CInt(Year))))
        Assert.Equal(1, CInt(Sql("select count(*) from daryaft2 where salmali=@p0 and code_d=1", CInt(Year))))
        Assert.Contains(seen, Function(m) m.Contains("truncated"))
    End Sub
End Class
