Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Windows.Forms
Imports Fensaro

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the start and the sign-in leave once the licence check has passed: the start's network
''' mode (Frm_vorod.ShabakeA) on the SQL Server stand-in (127.0.0.1) with the system database
''' Fensaro_Sys, the seeded user 1 signed in through the sign-in button, and the main window
''' shown. A new installation has no company: the first call makes one and chooses it through the
''' main window's companies item, as a new user does.
''' </summary>
Module SignedIn
    ''' <summary>The stand-in this run talks to: SQLSTANDIN_SERVER (e.g. "127.0.0.1,14371"), else this machine.</summary>
    ReadOnly Property Server As String
        Get
            Dim s As String = Environment.GetEnvironmentVariable("SQLSTANDIN_SERVER")
            Return If(String.IsNullOrEmpty(s), "127.0.0.1", s)
        End Get
    End Property

    ''' <summary>The program folder (bin/), where the start finds setting.ini and the parts.</summary>
    ReadOnly Property BinFolder As String
        Get
            Return IO.Path.GetFullPath(IO.Path.Combine(New Uri(GetType(Frm_vorod).Assembly.CodeBase).LocalPath, "..", "..", "..", "..", "..", "bin"))
        End Get
    End Property

    ''' <summary>The database of the company the first call makes.</summary>
    Public Const CompanyDb As String = "TestVillage"
    ''' <summary>False once the program has ended (its exit): the next Connect starts it again.</summary>
    Friend Started As Boolean

    ''' <summary>The main window the sign-in shows (My.Forms names it Fensaro_Frm_main).</summary>
    ReadOnly Property Main As Frm_main
        Get
            Return CType(SignInTests.DefaultForm("Fensaro_Frm_main"), Frm_main)
        End Get
    End Property

    Sub Connect()
        Dim vorod As Frm_vorod = CType(SignInTests.DefaultForm("Frm_vorod"), Frm_vorod)
        If Not Started Then
            Started = True
            ' The program runs from its folder; Frm_vorod.Lode reads setting.ini there (server, system
            ' database, network mode 1).
            Environment.CurrentDirectory = BinFolder
            vorod.buffer = Environment.CurrentDirectory
            set_data.NoeShabake = 1
            vorod.NameFensaroSys = "Fensaro_Sys"
            vorod.GetType().GetField("s1", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(vorod, Server)
            Invoke(vorod, "ShabakeA")
            ' The start's upgrade (Lode) adds these columns to the system database.
            objDbfunctions.FunQry_Sys("ALTER TABLE [dbo].[shercat] ADD [Count] [binary] (50) NOT NULL CONSTRAINT [DF_shercat_Count] DEFAULT ((0))", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_Sys("ALTER TABLE [dbo].[shercat] ADD [pishfarz] [bit]  NOT NULL CONSTRAINT [DF_shercat_pishfarz] DEFAULT ((0))", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_Sys("ALTER TABLE [dbo].[User_Sys] ADD [Flag] [int]    NOT NULL CONSTRAINT [DF_User_Sys_Flag] DEFAULT ((0))", ClsFunction.DataType.DataTable)
            modPublic.dRemoteDate = Convert.ToDateTime(New SqlCommand("select CURRENT_TIMESTAMP", set_data.con_Sys).ExecuteScalar())
            SignIn("1", "1")
            If modPublic.id_shercat = 0 Then MakeCompany("دهیاری آزمایشی", CompanyDb)
        End If
        ' Saving or restoring a company leaves none chosen: the user chooses it again there.
        If modPublic.id_shercat = 0 Then Through(Of Frm_EP_Company1)(Field(Main, "ToolStripMenuItem2"), Sub(f) Choose(f, CompanyDb))
        ' The main window's clock (Timer1) reopens the company connection the same way.
        If set_data.con_Sys.State <> ConnectionState.Open Then set_data.con_Sys.Open()
        If set_data.con.State <> ConnectionState.Open Then set_data.con.Open()
    End Sub

    ''' <summary>
    ''' The products the licence data lists for this installation, stored in shercat as the start's
    ''' update check (Frm_vorod.TestUpdate) stores the vendor's list, then read back as the start reads
    ''' them (Frm_tanzimatFensaro1.dt_show). noeMali is the kind of accounting (3: village).
    ''' </summary>
    Sub Licensed(noeMali As Integer, ParamArray products() As String)
        Dim bytes As Func(Of String, String, Byte()) = Function(v, column) System.Text.Encoding.UTF8.GetBytes(Encrypt.EncryptText(v, "123" & column))
        Sql(set_data.con_Sys, "update shercat set system_mali_shahrdari=@p0", bytes(CStr(noeMali), "system_mali_shahrdari"))
        For Each column As String In {"system_dabirkhane", "system_payrol", "system_daryaft", "system_daramad", "system_InfoDeh", "SystemB", "SystemAV", "SystemPay", "SystemGT"}
            Sql(set_data.con_Sys, "update shercat set " & column & "=@p0", bytes(If(products.Contains(column), "1", "0"), column))
        Next
        Sql(set_data.con_Sys, "update shercat set SystemKh=@p0", Encrypt.EncryptText(If(products.Contains("SystemKh"), "1", "0"), "123SystemKh"))
        Invoke(SignInTests.DefaultForm("Frm_tanzimatFensaro1"), "dt_show")
    End Sub

    ''' <summary>Signs in with the sign-in window's code and password boxes and its button.</summary>
    Sub SignIn(code As String, password As String)
        Dim vorod As Frm_vorod = CType(SignInTests.DefaultForm("Frm_vorod"), Frm_vorod)
        SetText(vorod, "t1", code)
        SetText(vorod, "t3", password)
        Invoke(vorod, "ButtonX3_Click", Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Makes a company with the companies item: its name and database typed, then saved (the
    ''' template's database attached under that name). Saving leaves none chosen.
    ''' </summary>
    Sub MakeCompany(name As String, db As String)
        If IO.Directory.Exists(IO.Path.Combine(BinFolder, "Data", db)) Then IO.Directory.Delete(IO.Path.Combine(BinFolder, "Data", db), True)
        Through(Of Frm_EP_Company1)(Field(Main, "ToolStripMenuItem2"), Sub(f)
                                                                          SetText(f, "t1", name)
                                                                          SetText(f, "t2", db)
                                                                          Press(Field(f, "SaveToolStripButton"))
                                                                      End Sub)
    End Sub

    ''' <summary>In the companies window, clicks the company of the database in the list.</summary>
    Sub Pick(f As Form, db As String)
        Dim grid As DataGridView = CType(Field(f, "DataGridView1"), DataGridView)
        Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(6).Value).Trim = db)
        grid.CurrentCell = row.Cells(0)
        row.Selected = True
        Invoke(f, "DataGridView1_CellClick", grid, New DataGridViewCellEventArgs(0, row.Index))
    End Sub

    ''' <summary>In the companies window, picks the company of the database and chooses it (the select button).</summary>
    Sub Choose(f As Form, db As String)
        Pick(f, db)
        Press(Field(f, "ToolStripButton26"))
    End Sub

    ''' <summary>In a window's list of groups (the grid's first column), clicks the group of the text.</summary>
    Sub PickGroup(f As Form, text As String)
        Dim grid As DataGridView = CType(Field(f, "DataGridView1"), DataGridView)
        grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value).Trim = text).Cells(0)
    End Sub

    ''' <summary>Clicks a check box as the user does: it toggles, then its Click runs.</summary>
    Sub Tick(box As Object)
        Assert.True(CType(box, Control).Visible AndAlso CType(box, Control).Enabled, CType(box, Control).Name & " cannot be reached")
        Invoke(box, "OnClick", EventArgs.Empty)
    End Sub

    Sub SetText(f As Object, name As String, text As String)
        CType(Field(f, name), Control).Text = text
    End Sub

    ''' <summary>Presses a menu item or button as the user does: only one the user can reach.</summary>
    Sub Press(item As Object)
        If TypeOf item Is ToolStripItem Then
            Dim t As ToolStripItem = CType(item, ToolStripItem)
            Assert.True(t.Available AndAlso t.Enabled, t.Name & " cannot be reached")
            t.PerformClick()
        Else
            Dim b As Control = CType(item, Control)
            Assert.True(b.Visible AndAlso b.Enabled, b.Name & " cannot be reached")
            CType(b, IButtonControl).PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Watches for a window of the type name that a job opens after another; once it shows, keeps
    ''' the texts of its controls in texts and closes it, as the user does. Stop the watch afterwards.
    ''' </summary>
    Function WhenOpen(name As String, texts As List(Of String)) As Timer
        Dim watch As New Timer With {.Interval = 200}
        AddHandler watch.Tick, Sub()
                                   Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso (x.GetType().Name = name OrElse x.GetType().FullName = name))
                                   If f Is Nothing Then Return
                                   watch.Stop()
                                   texts.Add(f.Text)
                                   texts.AddRange(f.Controls.Cast(Of Control).Select(Function(c) c.Text.Trim))
                                   f.Close()
                               End Sub
        watch.Start()
        Return watch
    End Function

    ''' <summary>
    ''' Presses an item or button that opens the window T; once T shows, does with it what the user
    ''' does (use), then closes it. Message boxes on the way are answered with answer; gives their texts.
    ''' </summary>
    Function Through(Of T As Form)(item As Object, use As Action(Of T), Optional answer As DialogResult = DialogResult.Yes, Optional name As String = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim failure As Exception = Nothing
        Dim opened As Boolean = False
        Dim opener As New Timer With {.Interval = 200}
        AddHandler opener.Tick, Sub()
                                    Dim f As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso (name Is Nothing OrElse x.GetType().Name = name OrElse x.GetType().FullName = name))
                                    If f Is Nothing OrElse opened Then Return
                                    opened = True
                                    opener.Stop()
                                    Try
                                        If use IsNot Nothing Then use(f)
                                    Catch ex As Exception
                                        failure = ex
                                    End Try
                                    If Not f.IsDisposed AndAlso f.Visible Then f.Close()
                                End Sub
        ' An error a window's code leaves unhandled is shown and passed over, as a person presses Continue.
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(o, e) seen.Add("unhandled: " & e.Exception.Message)
        AddHandler Application.ThreadException, onError
        opener.Start()
        Try
            seen.AddRange(Answering(answer, Sub() Press(item)))
        Finally
            opener.Stop()
            opener.Dispose()
            RemoveHandler Application.ThreadException, onError
        End Try
        If failure IsNot Nothing Then Throw New Exception(failure.Message & " / " & String.Join(" / ", seen), failure)
        Assert.True(opened, If(name, GetType(T).Name) & " did not open / " & String.Join(" / ", seen))
        Return seen
    End Function

    ''' <summary>
    ''' Runs a job as its button does, answering each message box it shows with the given answer
    ''' (as the user would); gives the texts the boxes showed.
    ''' </summary>
    Function Answering(answer As DialogResult, job As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If f.Modal AndAlso f.GetType().Name.Contains("MessageBox") Then
                                       Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                       seen.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                                       f.DialogResult = answer
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            job()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Calls a form's routine (private ones too), as its button or key does.</summary>
    Function Invoke(target As Object, name As String, ParamArray args() As Object) As Object
        Dim m As MethodInfo = target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Try
            Return m.Invoke(target, If(m.GetParameters().Length = 0, Nothing, args))
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Function

    ''' <summary>A control or field of a form by its name.</summary>
    Function Field(target As Object, name As String) As Object
        Dim p As PropertyInfo = target.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        If p IsNot Nothing Then Return p.GetValue(target)
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.FlattenHierarchy).GetValue(target)
    End Function

    ''' <summary>Runs parameterised SQL (@p0, @p1, ...) on a connection; gives the table it returns.</summary>
    Function Sql(c As SqlConnection, text As String, ParamArray values() As Object) As DataTable
        Dim cmd As New SqlCommand(text, c)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Dim dt As New DataTable
        Using r As SqlDataReader = cmd.ExecuteReader()
            dt.Load(r)
        End Using
        Return dt
    End Function
End Module
