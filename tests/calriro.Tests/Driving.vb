Imports System.Reflection
Imports calriro

''' <summary>
''' The accounting window as Fensaro opens it after the sign-in (SignedIn), on a fiscal year of
''' the test organisation that starts in the current Shamsi year (the year the window chooses at
''' its start), and a person clicking its items and working in the windows they open.
''' </summary>
Module Driving
    Function MainWindow() As Form_Main_mali_a1
        Exec("delete from sal_mali where code_dy='0' and (code=@y or substring(shoro,1,4)=@s)", args:={"@y", Year, "@s", CStr(ThisShamsiYear)})
        Exec("insert into sal_mali (code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values (@y,N'سال جاری',@s,@p,'0','0','0','0','0')", args:={"@y", Year, "@s", ThisShamsiYear & "/01/01", "@p", ThisShamsiYear & "/12/29"})
        ' The year's settings row, which the fiscal-year window makes with the year.
        If Query("select * from samat where code_dy='0'").Rows.Count = 0 Then Exec("insert into samat (kotrol_sh_chek,kotrol_sh_fish,code_a,code_sh,code_b,code_da,code_dy) values (0,0,'0','0','0','0','0')")
        Exec("delete from FrmFlag where CodeKarbar=1", sys:=True)
        Dim f As New Form_Main_mali_a1
        f.Tag = Fensaro.set_data.con.ConnectionString
        AnsweringYes(Sub() Showing(f))
        Return f
    End Function

    ''' <summary>
    ''' Closes the window and gives the tests back the year and company SignedIn chose (a village entry's
    ''' window takes the one registered village's codes and name at its start); the window's year goes.
    ''' </summary>
    Sub Leave(f As Form)
        f.Close()
        f.Dispose()
        Organisation()
        Exec("delete from sal_mali where code=@y and code_dy='0'", args:={"@y", Year})
        set_data.id_salmali = Year
        set_data.salmali = Sal
    End Sub

    ''' <summary>
    ''' A new voucher typed in the voucher window (its menu item on the accounting window) as a person
    ''' does: New, the description and Enter, each line (account code, amount cell: 5 debit or 6
    ''' credit, amount) typed into the first row with a line inserted before each next one, and Save.
    ''' Returns the voucher's number; seen gets the messages answered on the way.
    ''' </summary>
    Function TypedVoucher(main As Form, description As String, lines As String()(), Optional seen As List(Of String) = Nothing) As Integer
        Dim code_s As Integer = 0
        Dim shown = Working(Item(main, "سندحسابداریToolStripMenuItem"), "Form_sanad_ha1a",
                            Sub(f)
                                Click(Item(f, "NewToolStripButton"))
                                Ctl(Of Control)(f, "TextBox3").Text = description
                                Raise(Ctl(Of Control)(f, "TextBox3"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                code_s = CInt(Val(Ctl(Of Control)(f, "TextBox1").Text))
                                Dim grid = Ctl(Of DataGridView)(f, "DataGridView1")
                                For Each line In lines
                                    If grid.Rows(0).Cells(1).Value & "" <> "" Then Click(Item(f, "ToolStripMenuItem1"))
                                    grid.CurrentCell = grid.Rows(0).Cells(1)
                                    Typing(grid, line(0))
                                    grid.CurrentCell = grid.Rows(0).Cells(CInt(line(1)))
                                    Typing(grid, line(2))
                                Next
                                Click(Item(f, "SaveToolStripButton"))
                            End Sub)
        If seen IsNot Nothing Then seen.AddRange(shown)
        Return code_s
    End Function

    ''' <summary>A menu or side-bar item of a window, by its name.</summary>
    Function Item(f As Form, name As String) As Object
        Return f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(f)
    End Function

    Sub Click(item As Object)
        If TypeOf item Is ToolStripItem Then CType(item, ToolStripItem).PerformClick() Else item.GetType().GetMethod("RaiseClick", Type.EmptyTypes).Invoke(item, Nothing)
    End Sub

    ''' <summary>Raises a control's event as the person's mouse or keys do (its On... method).</summary>
    Sub Raise(c As Control, method As String, args As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, {args.GetType()}, Nothing).Invoke(c, {args})
    End Sub

    ''' <summary>
    ''' Clicks the item (or does what opens the window); once the window named opens, runs the person's steps in it and closes it.
    ''' Every other window that waits for an answer on the way (messages, questions) is answered
    ''' Yes, by a timer of its own: Mono fires no timer again while its own Tick runs. Returns the
    ''' messages seen; fails when the window never opened.
    ''' </summary>
    Function Working(item As Object, window As String, steps As Action(Of Form)) As List(Of String)
        WorkedIn.Add(window)
        Try
            Return Work(item, window, steps)
        Finally
            WorkedIn.Remove(window)
        End Try
    End Function

    ' The windows being worked in (a window opened from another's steps is worked in while that
    ' one waits); the others that wait for an answer are answered.
    Private ReadOnly WorkedIn As New List(Of String)

    Private Function Work(item As Object, window As String, steps As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim opened As Boolean
        Dim failed As Exception = Nothing
        Dim answering As New Timer With {.Interval = 150}
        AddHandler answering.Tick,
            Sub(s, e)
                For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible AndAlso Not WorkedIn.Contains(x.GetType().Name) AndAlso Not TypeOf x Is Form_Main_mali_a1).ToList()
                    Dim text = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                    seen.Add(f.GetType().Name & ":" & If(text IsNot Nothing, CStr(text.GetValue(f)), String.Join("|", f.Controls.Cast(Of Control).Select(Function(c) c.Text))))
                    f.DialogResult = DialogResult.Yes
                Next
            End Sub
        Dim stepping As New Timer With {.Interval = 150}
        AddHandler stepping.Tick,
            Sub(s, e)
                Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.GetType().Name = window)
                If f Is Nothing Then Return
                stepping.Stop()
                opened = True
                Try
                    steps(f)
                Catch ex As Exception
                    failed = ex
                Finally
                    f.Close()
                End Try
            End Sub
        answering.Start()
        stepping.Start()
        Try
            If TypeOf item Is Action Then CType(item, Action)() Else Click(item)
        Finally
            answering.Stop()
            stepping.Stop()
        End Try
        If failed IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failed).Throw()
        Assert.True(opened, window & " did not open: " & String.Join(" / ", seen))
        Return seen
    End Function
End Module
