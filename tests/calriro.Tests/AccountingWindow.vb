Imports System.Globalization
Imports System.Reflection
Imports calriro

''' <summary>
''' The accounting window as a user has it after the sign-in (SignedIn): it opens on the fiscal year
''' of this Shamsi year (a year the user made before, code 9100), and its items are clicked as a user
''' clicks them. Each dialog that an item or a button opens gets the next of the steps, in the order
''' the dialogs open; message boxes are answered Yes (or OK) and their texts kept.
''' </summary>
Module AccountingWindow
    Public Const ThisYear As Integer = 9100

    ''' <summary>Opens the window on a year of this Shamsi year; Using it closes both again.</summary>
    Function Open() As Opened
        SignedIn.Connect()
        Return OpenWindow()
    End Function

    ' Kept apart so that the Fensaro types load only after SignedIn has put its resolver in place.
    Private Function OpenWindow() As Opened
        Dim y As Integer = New PersianCalendar().GetYear(Date.Now)
        Exec("delete from sal_mali where code=@c and code_dy='0'", args:={"@c", ThisYear})
        Exec("insert into sal_mali (code,name,shoro,payan,TabileArgamBeMelion,code_a,code_sh,code_b,code_da,code_dy) values (@c,N'سال آزمایش',@s,@p,2,'0','0','0','0','0')",
             args:={"@c", ThisYear, "@s", y & "/01/01", "@p", y & "/12/29"})
        Exec("delete from FrmFlag where CodeKarbar=1", sys:=True)
        Dim f As New Form_Main_mali_a1
        f.Tag = Fensaro.set_data.con.ConnectionString
        AnsweringYes(Sub() Showing(f))
        Assert.Equal(ThisYear, CInt(set_data.id_salmali))
        Return New Opened(f)
    End Function

    ''' <summary>Clicks the item (a menu item's or side-bar item's Click) and drives the dialogs it opens.</summary>
    Function ClickThrough(item As Object, ParamArray steps As Action(Of Form)()) As List(Of String)
        Return Through(Sub() item.GetType().GetMethod(If(TypeOf item Is ToolStripItem, "PerformClick", "RaiseClick")).Invoke(item, Nothing), steps)
    End Function

    ''' <summary>Runs the job; each modal window it opens, message boxes aside, gets the next step and is closed after it.</summary>
    Function Through(job As Action, ParamArray steps As Action(Of Form)()) As List(Of String)
        Dim seen As New List(Of String)
        Dim handled As New HashSet(Of Form)
        Dim shown As New HashSet(Of Form)
        Dim timers As New List(Of Timer)
        Dim nextStep As Integer = 0
        Dim deadline As Date = Date.Now.AddMinutes(1)
        ' Each step runs inside a timer's tick, where the module's default forms (My.Forms) are the
        ' ones its code sees (a BeginInvoke callback gets others under Mono). Mono's timer does not
        ' tick again while its tick runs, so a step first starts a new timer for the windows it opens.
        Dim watch As Action = Nothing
        watch = Sub()
                    Dim timer As New Timer With {.Interval = 100}
                    timers.Add(timer)
                    AddHandler timer.Tick,
                        Sub(s, e)
                            For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible).ToList()
                                If Date.Now > deadline Then
                                    seen.Add("step failed: still open after a minute: " & f.Name)
                                    f.Close()
                                    Continue For
                                End If
                                If handled.Contains(f) Then Continue For
                                ' A window gets its step once it has shown (its Shown has run) for a tick.
                                If shown.Add(f) Then
                                    ' A window that closes may open again (a default instance), for the next step.
                                    Dim closed As FormClosedEventHandler = Nothing
                                    closed = Sub()
                                                 handled.Remove(f)
                                                 shown.Remove(f)
                                                 RemoveHandler f.FormClosed, closed
                                             End Sub
                                    AddHandler f.FormClosed, closed
                                    Continue For
                                End If
                                handled.Add(f)
                                Dim text = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                If text IsNot Nothing Then
                                    seen.Add(CStr(text.GetValue(f)))
                                    f.DialogResult = DialogResult.Yes
                                ElseIf nextStep < steps.Length Then
                                    nextStep += 1
                                    watch()
                                    Try
                                        steps(nextStep - 1)(f)
                                    Catch ex As Exception
                                        seen.Add("step failed on " & f.Name & ": " & ex.ToString())
                                    End Try
                                    If f.Visible Then f.Close()
                                Else
                                    seen.Add("closed: " & f.Name)
                                    f.Close()
                                End If
                            Next
                        End Sub
                    timer.Start()
                End Sub
        watch()
        Try
            job()
        Finally
            timers.ForEach(Sub(t) t.Stop())
        End Try
        Assert.True(nextStep = steps.Length, "windows reached " & nextStep & " of " & steps.Length & ": " & String.Join(" / ", seen))
        Assert.False(seen.Any(Function(m) m.StartsWith("step failed")), String.Join(" / ", seen))
        Return seen
    End Function

    ''' <summary>Clicks a button of a form (its Click, as a user's click raises it).</summary>
    Sub Press(f As Form, name As String)
        Dim c As Object = Member(f, name)
        If TypeOf c Is ToolStripItem Then
            CType(c, ToolStripItem).PerformClick()
        ElseIf TypeOf c Is Button Then
            CType(c, Button).PerformClick()
        Else
            c.GetType().GetMethod("RaiseClick").Invoke(c, Nothing)
        End If
    End Sub

    ''' <summary>A key pressed in a control (its KeyDown, as the keyboard raises it).</summary>
    Sub Key(c As Control, k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>Double-clicks the first row of a grid that the test picks.</summary>
    Sub Choose(grid As DataGridView, pick As Func(Of DataGridViewRow, Boolean))
        Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(pick)
        If row Is Nothing Then Throw New InvalidOperationException("no such row among " & grid.Rows.Count & " in " & grid.FindForm().Name & " source " & (grid.DataSource Is Nothing).ToString())
        grid.CurrentCell = row.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, row.Index)})
    End Sub

    ''' <summary>The value of a grid row's bound column.</summary>
    Function Bound(r As DataGridViewRow, column As String) As String
        Return CType(r.DataBoundItem, DataRowView)(column).ToString().Trim()
    End Function

    ''' <summary>Types into the grid's current cell, as a user does, and leaves the cell.</summary>
    Sub Typing(g As DataGridView, text As String)
        Assert.True(g.BeginEdit(True), "the cell is read-only")
        g.EditingControl.Text = text
        g.NotifyCurrentCellDirty(True)
        g.EndEdit()
    End Sub

    ' The account picker (Form_entakhab_hasab_asli): the account's row is chosen with its button.
    Sub Picking(p As Form, code_h As String)
        Dim grid = Ctl(Of DataGridView)(p, "DataGridView1")
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(0).Value & "") = code_h)
        Raise(grid, "OnCellMouseDown", New DataGridViewCellMouseEventArgs(0, row.Index, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
        grid.CurrentCell = row.Cells(0)
        Press(p, "ToolStripButton1")
    End Sub

    ''' <summary>Types into a box of a form.</summary>
    Sub TypeIn(f As Form, name As String, text As String)
        CType(Member(f, name), Control).Text = text
    End Sub

    Function Member(f As Object, name As String) As Object
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.IgnoreCase
        Dim p = f.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return p.GetValue(f)
        Return f.GetType().GetField(name, flags).GetValue(f)
    End Function

    ''' <summary>The rows a grid shows, each as its cells' texts.</summary>
    Function Rows(grid As DataGridView) As List(Of String())
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) If(c.Value, "").ToString().Trim()).ToArray()).ToList()
    End Function

    ''' <summary>
    ''' An account of the user's chart in year y, with the levels above it: group g, general k,
    ''' ledger m, detail t, detail 2 t2 (a zero ends the code); name is the account's own name.
    ''' </summary>
    Sub Account(y As Integer, name As String, ParamArray code() As Integer)
        Dim tables = {"goroh_hasab", "kol_hasab", "moein_hasab", "tafsili_hasab", "tafsili_hasab2"}
        Dim cols = {"code_g", "code_k", "code_m", "code_t", "code_t2"}
        Dim names = {"name_g", "name_k", "name_m", "name_t", "name_t2"}
        Dim h As String = ""
        For i As Integer = 0 To code.Length - 1
            h &= If(i = 0, code(i).ToString(), If(i = 1, code(i).ToString("00"), code(i).ToString("000")))
            Dim keys = Enumerable.Range(0, i + 1).Select(Function(j) cols(j)).ToArray()
            Dim args As New List(Of Object) From {"@y", y, "@n", If(i = code.Length - 1, name, "سطح " & i), "@h", h}
            For j As Integer = 0 To i
                args.AddRange({"@" & cols(j), code(j)})
            Next
            Dim where As String = String.Join(" and ", keys.Select(Function(c) c & "=@" & c))
            Exec("delete from " & tables(i) & " where salmali=@y and code_dy='0' and " & where, args:=args.ToArray())
            ' A ledger or detail account the chart makes is active (g_fahal 0).
            Dim active As String = If(i >= 2, ",g_fahal", "")
            Exec("insert into " & tables(i) & " (salmali," & String.Join(",", keys) & "," & names(i) & ",code_h" & active & ",code_a,code_sh,code_b,code_da,code_dy) values (@y,@" & String.Join(",@", keys) & ",@n,@h" & If(i >= 2, ",'0'", "") & ",'0','0','0','0','0')", args:=args.ToArray())
        Next
    End Sub

    Class Opened
        Implements IDisposable
        Public ReadOnly Form As Form_Main_mali_a1
        Sub New(f As Form_Main_mali_a1)
            Form = f
        End Sub
        Function Item(name As String) As Object
            Return Member(Form, name)
        End Function
        Sub Dispose() Implements IDisposable.Dispose
            Form.Close()
            Form.Dispose()
            set_data.id_salmali = SignedIn.Year
            set_data.salmali = SignedIn.Sal
            ' The voucher a job booked (set_data.code_s), which the next voucher window would open.
            set_data.code_s = 0
            Exec("delete from sal_mali where code=@c and code_dy='0'", args:={"@c", ThisYear})
        End Sub
    End Class
End Module
