Imports System.Data.SqlClient
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What mivirel holds once its start's licence check has passed: the sign-in form's connection `con`
''' open on the warehouse database, as shabake() opens it from setting.ini (this machine), and the start's
''' upgrade (SetDatabase) run; the company database open in Fensaro.set_data.con (databaseName). The SQL Server
''' stand-in is the one the test run starts (127.0.0.1, or MIVIREL_TEST_SERVER).
''' </summary>
Module SignedIn
    ReadOnly Server As String = If(Environment.GetEnvironmentVariable("MIVIREL_TEST_SERVER"), "127.0.0.1")
    Public Const Year As String = "901"
    Public Const User As Integer = 900

    ' The program's default form instances (My.Forms), as its own code reaches them.
    Function DefaultForm(name As String, Optional program As Type = Nothing) As Form
        Return CType(Forms(program).GetType().GetProperty(name).GetValue(Forms(program)), Form)
    End Function

    Private Function Forms(program As Type) As Object
        Dim a = If(program, GetType(mivirel.Form_main)).Assembly
        Return a.GetType(a.GetName().Name & ".My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
    End Function

    ''' <summary>Ends a default form instance, as when the program has not opened it yet.</summary>
    Sub Forget(name As String)
        Forms(Nothing).GetType().GetProperty(name).SetValue(Forms(Nothing), Nothing)
    End Sub

    Function Member(f As Object, name As String) As Object
        Dim flags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim p = f.GetType().GetProperty(name, flags)
        If p IsNot Nothing Then Return p.GetValue(f)
        Return f.GetType().GetField(name, flags).GetValue(f)
    End Function

    Sub SetText(f As Object, name As String, text As String)
        Dim c = Member(f, name)
        If TypeOf c Is ToolStripItem Then CType(c, ToolStripItem).Text = text Else CType(c, Control).Text = text
    End Sub

    Function Txt(f As Object, name As String) As String
        Dim c = Member(f, name)
        If TypeOf c Is ToolStripItem Then Return CType(c, ToolStripItem).Text
        Return CType(c, Control).Text
    End Function

    Function Item(f As Object, name As String) As ToolStripItem
        Return CType(Member(f, name), ToolStripItem)
    End Function

    Function Run(f As Object, routine As String, ParamArray args As Object()) As Object
        Return f.GetType().GetMethod(routine, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(f, If(args.Length = 0, Nothing, args))
    End Function

    ReadOnly Property Voroda As mivirel.Form_voroda
        Get
            Return CType(DefaultForm("Form_voroda"), mivirel.Form_voroda)
        End Get
    End Property

    ReadOnly Property Main As mivirel.Form_main
        Get
            Return CType(DefaultForm("Form_main"), mivirel.Form_main)
        End Get
    End Property

    Private gridsBound As Boolean

    ''' <summary>Shows a form as its menu does, so that its grids bind (GridBinding) and its Shown runs.</summary>
    Sub Display(f As Form)
        f.Show()
        Idle()
    End Sub

    ''' <summary>The idle moment of the program's message loop, when GridBinding takes up the new form's grids.</summary>
    Sub Idle()
        Application.DoEvents()
        GetType(Global.fensaro.GridBinding).GetMethod("HookOpenForms", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {Nothing, EventArgs.Empty})
    End Sub

    Sub Connect()
        If Not gridsBound Then
            ' As the programs do at start (004_fensaro/src/GridBinding.vb).
            Global.fensaro.GridBinding.Install()
            gridsBound = True
        End If
        Fensaro.set_data.DatabaseNameAnbar = "mivirel"
        Dim con As SqlConnection = Voroda.con
        If con.State <> ConnectionState.Open Then
            con.ConnectionString = "server=" & Server & "; database=mivirel ;user id = fensaro ; password= "
            con.Open()
            Voroda.SetDatabase()
            ' The main window's start-up (its upgrade of the warehouse database), as after sign-in.
            Dim t = Answer()
            Try
                Run(Main, "Form2_Shown", Nothing, EventArgs.Empty)
            Finally
                t.Stop()
            End Try
        End If
        ' The signed-in user: the code typed in the sign-in (TextBox3), a vorod row with its rights;
        ' Fensaro, which starts the program, holds the same user.
        If CInt(Sql("select count(*) from vorod where code=@p0", User)) = 0 Then
            Sql("insert into vorod (name, ramze, code, shercat, sal_mali, anbar, vahed, kala, hasab, tarif_karbar, takhir_ramz, tahia_poshtiban, bazyabi_poshtiban, bazkardan_gofl, gabz_riali, havale_riali, entagal_anbar, gabz_amval, havale_amval, forosh_amval, mojode_aval, kardaks, gozaresh_anbardari, daftar_anbar, daftar_amval, mojode_a_d_a, mojode_a_d_a_v, entagalamval, DarkhastKar, DarKastKharid, DarkhastKala, Flag) " &
                "values (@p0, '', @p1, 'True','True','True','True',1,'True','True','True','True','True','True','True','True','True','True','True','True','True','True','True','True','True','True','True','True','True','True','True', 0)", "انباردار", User)
        End If
        If Txt(Voroda, "TextBox3") <> CStr(User) Then SetText(Voroda, "TextBox3", CStr(User))
        Fensaro.set_data.IdKarbar = CStr(User)
        Fensaro.set_data.databaseName = "FensaroCompany"
        If Fensaro.set_data.con.State <> ConnectionState.Open Then
            Fensaro.set_data.con.ConnectionString = "server=" & Server & "; database=FensaroCompany ;user id = fensaro ; password= "
            Fensaro.set_data.con.Open()
        End If
        ' The fiscal year the main window shows after sign-in.
        mivirel.modPublic.codesalmali = Year
        mivirel.modPublic.sal = "1402"
        SetText(Main, "TextBox5", Year)
        SetText(Main, "ToolStripTextBox5", "سال مالی :1402")
    End Sub

    ''' <summary>Runs parameterised SQL (@p0, @p1, ...) on the warehouse database.</summary>
    Function Sql(text As String, ParamArray values As Object()) As Object
        Return SqlOn(Voroda.con, text, values)
    End Function

    ''' <summary>The same on the company (accounting) database, Fensaro.set_data.con.</summary>
    Function Accounts(text As String, ParamArray values As Object()) As Object
        Return SqlOn(Fensaro.set_data.con, text, values)
    End Function

    Private Function SqlOn(con As SqlConnection, text As String, values As Object()) As Object
        Dim cmd As New SqlCommand(text, con)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd.ExecuteScalar()
    End Function

    ' Mono's MessageBox form draws its text itself and holds it in a field.
    Private Function MessageText(f As Form) As String
        Dim fld = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(fld Is Nothing, "", CStr(fld.GetValue(f)))
    End Function

    Private Function Texts(c As Control) As String
        Return String.Join("|", c.Controls.Cast(Of Control).Select(Function(x) x.Text & "|" & Texts(x)))
    End Function

    ''' <summary>Answers the program's message boxes as a person would (Yes, or OK), and notes their texts.</summary>
    Function Answer(Optional seen As List(Of String) = Nothing) As Timer
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.GetType().Name.Contains("MessageBox")).ToList()
                                   If seen IsNot Nothing Then seen.Add(f.Text & "|" & MessageText(f) & "|" & Texts(f))
                                   f.DialogResult = DialogResult.Yes
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Does what opens a window of type T (a menu item or button, which shows it modal) and, once it
    ''' shows, works it with steps, then closes it as a person would; a failure inside is rethrown.
    ''' </summary>
    Sub Within(Of T As Form)(open As Action, steps As Action(Of T))
        Dim failure As Exception = Nothing, shown As Boolean
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If f Is Nothing Then Return
                                tm.Stop()
                                shown = True
                                Try
                                    Idle()
                                    steps(f)
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    f.Close()
                                    If f.Visible Then f.Hide()
                                End Try
                            End Sub
        tm.Start()
        Try
            open()
        Finally
            tm.Stop()
        End Try
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
        Assert.True(shown, GetType(T).Name & " did not open")
    End Sub

    ''' <summary>The rows the report viewer shows (its first tab's grid).</summary>
    Function PrintedRows(viewer As Form) As DataTable
        Return CType(CType(CType(Member(viewer, "CrystalReportViewer1"), Control).Controls.OfType(Of TabControl).Single().TabPages(0).Controls(0), DataGridView).DataSource, DataTable)
    End Function

    ''' <summary>Clicks a menu item, tool button or button of a form, as the user does.</summary>
    Sub Click(f As Object, name As String)
        Dim c = Member(f, name)
        If TypeOf c Is ToolStripItem Then CType(c, ToolStripItem).PerformClick() Else CType(c, Button).PerformClick()
    End Sub

    ''' <summary>Presses a key in a control: its KeyDown, then its KeyUp.</summary>
    Sub Press(c As Object, key As Keys)
        Dim e As New KeyEventArgs(key)
        For Each m In {"OnKeyDown", "OnKeyUp"}
            GetType(Control).GetMethod(m, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {e})
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>Types a value into a cell of a grid row, as the user does, and presses Enter.</summary>
    Sub Cell(grid As DataGridView, row As Integer, col As Integer, value As Object)
        grid.CurrentCell = grid.Rows(row).Cells(col)
        If grid.BeginEdit(True) AndAlso grid.EditingControl IsNot Nothing Then
            grid.EditingControl.Text = CStr(value)
            grid.EndEdit()
        Else
            grid.CurrentCell.Value = value
        End If
        Press(grid, Keys.Enter)
    End Sub
End Module
