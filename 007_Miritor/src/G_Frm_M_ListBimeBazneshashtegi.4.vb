' Builds a Persian-words spelling of the rial amount typed into TextBox5, and handles this form's
' keyboard, close and checkbox behaviour. tabdel_harf splits the amount text: its last three
' characters go to Three, and the part before them, with "000" appended, goes to Adad, which
' spells only the thousands and larger groups. TextBox5_TextChanged regroups the amount with
' commas on every edit, so tabdel_harf reads text that may contain those commas. The remaining
' handlers close the form, move focus between controls, and keep CheckBox1 and CheckBox2 from both
' being checked.
Imports System.Data.OleDb

Partial Public Class G_Frm_M_ListBimeBazneshashtegi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pads the digits to 15 characters, reads them into 3-digit groups in Temp and joins each
    ''' non-zero group with its scale word. For example, 1234000 pads to "000000001234000", giving
    ''' Temp(3)=1 (million) and Temp(4)=234 (thousand).
    ''' </summary>
    Function Adad(ByVal Number As Double) As String

        If Number = 0 Then Return "صفر"
        Dim Temp(4) As Double
        Dim StrAd As String = Trim(Str(Number))
        Dim Pos As Byte, curpart As Byte, maxpart As Byte, Result As String
        Dim bfirst As Boolean

        Dim StrLen As Byte = Len(StrAd)
        ' More than 15 characters returns a fixed phrase and skips spelling.
        If StrLen > 15 Then Return "بسيار بزرگ"

        For Pos = 1 To 15 - StrLen
            StrAd = "0" & StrAd
        Next
        Try
            ' Counts 3-digit groups, rounding up: 7 digits gives Int(2.33+0.99)=3.
            maxpart = Int(StrLen / 3 + 0.99)

            For Pos = 1 To maxpart
                ' Pos=1 reads characters 10-12 into Temp(4), which is labelled thousand, so
                ' characters 13-15 are never read. When maxpart is 5, Pos=5 gets a start position
                ' below 1, and the empty Catch ends the loop with Temp(0) left at zero.
                Temp(4 - Pos + 1) = Val(Mid(StrAd, 3 * (4 - Pos) + 1, 3))
            Next
        Catch ex As Exception
        End Try
        ' bfirst tracks whether a group has been written, so that later groups are prefixed with
        ' the " و " joiner.
        bfirst = False
        StrAd = ""
        For Pos = 0 To 4
            If Temp(Pos) <> 0 Then
                ' Pos-1 maps Temp(1) to trillion through Temp(4) to thousand. Temp(0) matches no
                ' case.
                Select Case Pos - 1
                    Case 0
                        StrAd = StrAd & Three(Temp(Pos)) & " تريليون"
                        bfirst = True
                    Case 1
                        StrAd = StrAd & IIf(bfirst, " و ", "") & Three(Temp(Pos)) & " ميليارد"
                        bfirst = True
                    Case 2
                        StrAd = StrAd & IIf(bfirst, " و ", "") & Three(Temp(Pos)) & " ميليون"
                        bfirst = True
                    Case 3
                        StrAd = StrAd & IIf(bfirst, " و ", "") & Three(Temp(Pos)) & " هزار"
                        bfirst = True
                    Case 4
                        StrAd = StrAd & IIf(bfirst, " و ", "") & Three(Temp(Pos))
                End Select
            End If
        Next
        Return StrAd
    End Function
    ''' <summary>
    ''' Spells 0-999 by splitting the digits into ss as hundreds, tens and units. Zero returns an
    ''' empty string, which callers use to detect a zero group.
    ''' </summary>
    Function Three(ByVal Number As Integer) As String

        Dim strs As String = ""

        If Number = 0 Then Return ""
        If Number = 100 Then Return "يكصد"

        Dim i, numLen As Long
        Dim ss(2) As Byte

        numLen = Len(Trim(Str(Number)))
        If numLen = 2 Then ss(0) = 0
        If numLen = 1 Then
            ss(0) = 0 : ss(1) = 0
        End If

        For i = 1 To numLen
            ' Fills from the right, so ss(2) always gets the units digit, and short numbers keep
            ' their leading zeros in ss.
            ss(2 - i + 1) = Mid(Trim(Str(Number)), numLen - i + 1, 1)
        Next

        Select Case ss(0)
            Case 1 : strs = "يكصد"
            Case 2 : strs = "دويست"
            Case 3 : strs = "سيصد"
            Case 4 : strs = "چهارصد"
            Case 5 : strs = "پانصد"
            Case 6 : strs = "ششصد"
            Case 7 : strs = "هفتصد"
            Case 8 : strs = "هشتصد"
            Case 9 : strs = "نهصد"
        End Select

        Select Case ss(1)
            ' A tens digit of 1 uses a single teen word chosen by the units digit, so the units
            ' step below is skipped for it.
            Case 1
                Select Case ss(2)
                    Case 0 : strs = strs & " و ده"
                    Case 1 : strs = strs & " و يازده"
                    Case 2 : strs = strs & " و دوازده"
                    Case 3 : strs = strs & " و سيزده"
                    Case 4 : strs = strs & " و چهارده"
                    Case 5 : strs = strs & " و پانزده"
                    Case 6 : strs = strs & " و شانزده"
                    Case 7 : strs = strs & " و هفده"
                    Case 8 : strs = strs & " و هجده"
                    Case 9 : strs = strs & " و نوزده"
                End Select
            Case 2 : strs = strs & " و بيست"
            Case 3 : strs = strs & " و سي"
            Case 4 : strs = strs & " و چهل"
            Case 5 : strs = strs & " و پنجاه"
            Case 6 : strs = strs & " و شصت"
            Case 7 : strs = strs & " و هفتاد"
            Case 8 : strs = strs & " و هشتاد"
            Case 9 : strs = strs & " و نود"
        End Select
        If ss(1) <> 1 Then
            Select Case ss(2)
                Case 1 : strs = strs & " و يك"
                Case 2 : strs = strs & " و دو"
                Case 3 : strs = strs & " و سه"
                Case 4 : strs = strs & " و چهار"
                Case 5 : strs = strs & " و پنج"
                Case 6 : strs = strs & " و شش"
                Case 7 : strs = strs & " و هفت"
                Case 8 : strs = strs & " و هشت"
                Case 9 : strs = strs & " و نه"
            End Select
        End If
        ' Every part after the hundreds starts with the 3-character " و ". Without a hundreds
        ' digit that prefix is cut off, so 45 becomes "چهل و پنج".
        strs = IIf(numLen < 3, Mid(strs, 4, Len(strs) - 3), strs)
        Return strs
    End Function

    Function tabdel_harf() As String
        Dim ss As String = ""
        If Len(Trim(TextBox5.Text)) > 3 Then
            ' If the last three characters convert to zero, only the larger groups are spelled,
            ' with no trailing joiner.
            If Trim(Three(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3))) = "" Then
                ss = Adad(CDbl((Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3)) & "000")) & " ريال"
            Else
                ' For an amount ending in 500, Adad spells the leading part as thousands, and
                ' Three adds the words for 500 after " و ".
                ss = Adad(CDbl((Mid(Trim(TextBox5.Text), 1, Len(Trim(TextBox5.Text)) - 3)) + "000")) & " و " & Three(CInt(Mid(Trim(TextBox5.Text), Len(Trim(TextBox5.Text)) - 2, 3))) & " ريال"
            End If
        Else
            ' With three or fewer characters, Val yields the number. Empty text gives 0, so Three
            ' returns "" and only the currency word remains.
            ss = Three(CInt(Trim(Val(TextBox5.Text)))) & " ريال"
        End If


        Return ss
    End Function

    Private Sub G_Frm_M_ListBime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Up moves focus back to c1. Enter moves focus onto the navigator's ToolStripButton3.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then Me.c1.Focus()
        If e.KeyCode = Keys.Enter Then
            ActiveControl = BindingNavigator1
            Me.ToolStripButton3.Select()
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Stops when the text is empty or only commas, so CDec never receives an empty string.
        If Trim(Replace(TextBox5.Text, ",", "")) = "" Then Exit Sub
        ' Commas inserted by the previous formatting pass are removed before the value is
        ' regrouped.
        TextBox5.Text = Format(CDec(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Replacing Text moves the caret, so it is put back at the end for continued typing.
        TextBox5.SelectionStart = Len(TextBox5.Text)
    End Sub

    ''' <summary>
    ''' Moving the window unchecks both boxes.
    ''' </summary>
    Private Sub G_Frm_M_ListBimeBazneshashtegi_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        CheckBox2.Checked = False
        CheckBox1.Checked = False

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Checking one box unchecks the other. Unchecking leaves the other box unchanged.
        If CheckBox1.Checked = True Then CheckBox2.Checked = False
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then CheckBox1.Checked = False
    End Sub

End Class
