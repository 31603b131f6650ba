Imports System.Data.SqlClient
Imports System.Reflection
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports SelbeTo

' The program's forms and state share one session (modules, default form instances): one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' What the jobs need around them: a user's councils, what the main program's sign-in leaves, the
' program's own windows as its menus open them, the scope chosen through its pickers, and the
' report each job shows in its preview window.
Friend Module Jobs
    ' Councils A and B lie in county 05 of province 91, council C in county 06 of the same province.
    Friend ReadOnly A As String() = {"91", "05", "01", "001", "t-A"}
    Friend ReadOnly B As String() = {"91", "05", "01", "001", "t-B"}
    Friend ReadOnly C As String() = {"91", "06", "01", "001", "t-C"}
    ''' <summary>The common chart of accounts (council '00') that the start keeps for every council.</summary>
    Friend ReadOnly Common As String() = {"91", "05", "01", "001", "00"}
    Friend Const User As Integer = 9001

    ''' <summary>The server the stand-in of this test run answers on (SQLSTANDIN_SERVER, else this machine).</summary>
    Friend Function Server() As String
        Dim s As String = Environment.GetEnvironmentVariable("SQLSTANDIN_SERVER")
        Return If(String.IsNullOrEmpty(s), "127.0.0.1", s)
    End Function

    Private ReadOnly Connections As New Dictionary(Of String, SqlConnection)

    ''' <summary>The tests' own open connection to a database (seeding and checks, beside the program's).</summary>
    Friend Function Db(ByVal name As String) As SqlConnection
        If Not Connections.ContainsKey(name) Then
            Connections(name) = New SqlConnection("server=" & Server() & ";database=" & name & ";user id=fensaro;password=")
            Connections(name).Open()
        End If
        Return Connections(name)
    End Function

    ''' <summary>Runs a statement with its values as parameters (@p0, @p1, ...).</summary>
    Friend Sub Exec(ByVal con As SqlConnection, ByVal sql As String, ByVal ParamArray values As Object())
        Using cmd As New SqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Friend Function Query(ByVal con As SqlConnection, ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
        Using cmd As New SqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim t As New DataTable
            Using da As New SqlDataAdapter(cmd)
                da.Fill(t)
            End Using
            Return t
        End Using
    End Function

    Friend Function Name(ByVal council As String()) As String
        Return "دهیاری " & council(4)
    End Function

    ''' <summary>
    ''' The user's records: councils A, B and C in the main program's company (with their province,
    ''' counties, districts and rural districts) and in the consolidated database as they uploaded
    ''' them (the council, its fiscal year), the company these reports belong to, and the user's right
    ''' to report on province 91.
    ''' </summary>
    Friend Sub Councils(ByVal year As Integer)
        Clean()
        Dim co = Db("FensaroCompany")
        Exec(co, "insert into astan (code_a, name_a) values ('91', N'استان آزمون')")
        For Each sh In {"05", "06"}
            Exec(co, "insert into shahrastan (code_a, code_sh, name_sh) values ('91', @p0, @p1)", sh, "شهرستان " & sh)
            Exec(co, "insert into bakhsh (code_a, code_sh, code_b, name_b) values ('91', @p0, '01', @p1)", sh, "بخش " & sh)
            Exec(co, "insert into dahastan (code_a, code_sh, code_b, code_da, name_da) values ('91', @p0, '01', '001', @p1)", sh, "دهستان " & sh)
        Next
        For Each dy As String() In {A, B, C}
            Exec(co, "insert into dehyari (code_a, code_sh, code_b, code_da, code_dy, name_dy, sabt) values (@p0, @p1, @p2, @p3, @p4, @p5, 1)", dy(0), dy(1), dy(2), dy(3), dy(4), Name(dy))
            Exec(Db("CalriRoRAD"), "insert into dehyari (code_a, code_sh, code_b, code_da, code_dy, name_dy, Sabt) values (@p0, @p1, @p2, @p3, @p4, @p5, 1)", dy(0), dy(1), dy(2), dy(3), dy(4), Name(dy))
            Exec(Db("CalriRoRAD"), "insert into sal_mali (code, name, shoro, payan, code_a, code_sh, code_b, code_da, code_dy) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8)",
                 year, year.ToString(), year & "/01/01", year & "/12/29", dy(0), dy(1), dy(2), dy(3), dy(4))
        Next
        Exec(Db("CalriRoRADSys"), "insert into shercat (id, name, database_name) values (900, N'test', 'FensaroCompany')")
        Exec(Db("Fensaro_Sys"), "insert into UserD (id, code_a, code_sh, code_b, code_da, code_dy, Sath) values (@p0, '91', '0', '0', '0', '0', '1')", User)
    End Sub

    ''' <summary>A voucher line of a council: account g/k/m/t/t2 with its debit and credit.</summary>
    Friend Sub Voucher(ByVal c As String(), ByVal year As Integer, ByVal no As Integer, ByVal day As String, ByVal g As Integer, ByVal k As Integer, ByVal m As Integer, ByVal t As Integer, ByVal t2 As Integer, ByVal bad As Decimal, ByVal bas As Decimal)
        Dim rad = Db("CalriRoRAD")
        If Query(rad, "select code_s from sanad1 where salmali=@p0 and code_s=@p1 and code_dy=@p2", year, no, c(4)).Rows.Count = 0 Then
            Exec(rad, "insert into sanad1 (salmali, code_s, date_s, sharh, noe, sabt_m, id, code_a, code_sh, code_b, code_da, code_dy) values (@p0, @p1, @p2, N'سند آزمون', 0, 1, 0, @p3, @p4, @p5, @p6, @p7)", year, no, day, c(0), c(1), c(2), c(3), c(4))
        End If
        Dim r As Integer = Query(rad, "select r from sanad2 where salmali=@p0 and code_s=@p1 and code_dy=@p2", year, no, c(4)).Rows.Count + 1
        Exec(rad, "insert into sanad2 (salmali, code_s, r, code_g, code_k, code_m, code_t, code_t2, mab_bad, mab_bas, sharh_articl, code_a, code_sh, code_b, code_da, code_dy) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, N'ردیف', @p10, @p11, @p12, @p13, @p14)",
             year, no, r, g, k, m, t, t2, bad, bas, c(0), c(1), c(2), c(3), c(4))
    End Sub

    ''' <summary>An account of a council's chart (Coding), any level.</summary>
    Friend Sub Account(ByVal c As String(), ByVal year As Integer, ByVal g As Integer, ByVal k As Integer, ByVal m As Integer, ByVal t As Integer, ByVal t2 As Integer, ByVal title As String)
        Exec(Db("CalriRoRAD"), "insert into Coding (CodeA, CodeSh, CodeB, CodeDa, CodeDy, salmali, codeg, codek, CodeM, codet1, codet2, CodeH, name, Sath, Sabt) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, '', @p11, 5, 0)",
             c(0), c(1), c(2), c(3), c(4), year, g, k, m, t, t2, title)
    End Sub

    ''' <summary>A revenue budget line of a council: approved, amended-approved amounts and current share (%).</summary>
    Friend Sub RevenueBudget(ByVal c As String(), ByVal year As Integer, ByVal g As Integer, ByVal k As Integer, ByVal m As Integer, ByVal t As Integer, ByVal t2 As Integer, ByVal approved As Decimal, ByVal amended As Decimal, ByVal share As Double)
        Exec(Db("CalriRoRAD"), "insert into budje_pishnahadi_daramad (salmali, code_g, code_k, code_m, code_t, code_t2, mab_boje_p, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem, mab_boje_motamem_p, code_a, code_sh, code_b, code_da, code_dy) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p6, @p8, @p7, @p8, @p7, @p9, @p10, @p11, @p12, @p13)",
             year, g, k, m, t, t2, approved, amended, share, c(0), c(1), c(2), c(3), c(4))
    End Sub

    ''' <summary>
    ''' Removes what the tests seeded (every row of provinces 91 and 03, the company and the user's rights).
    ''' The consolidated database's tables are emptied: a village's sending (another part's job) leaves
    ''' its councils and fiscal year there, and the main window takes the latest year it holds.
    ''' </summary>
    Friend Sub Clean()
        For Each t In {"sanad1", "sanad2", "Coding", "dehyari", "budje_pishnahadi_daramad", "budje_pishnahadi_hazinejari", "zamayem", "Ersal", "sal_mali", "budje_date"}
            Exec(Db("CalriRoRAD"), "delete from " & t)
        Next
        For Each t In {"dehyarientekab", "Ostan", "shahrastan", "bakhsh", "dahastan", "dehyari"}
            Exec(Db("CalriRoRADSys"), "delete from " & t & " where code_a in ('91', '03')")
        Next
        Exec(Db("CalriRoRADSys"), "delete from shercat where id = 900")
        For Each t In {"astan", "shahrastan", "bakhsh", "dahastan", "dehyari"}
            Exec(Db("FensaroCompany"), "delete from " & t & " where code_a in ('91', '03')")
        Next
        Exec(Db("Fensaro_Sys"), "delete from UserD where id = @p0", User)
        Exec(Db("Fensaro_Sys"), "delete from vorod_tajmi where code = @p0", User)
    End Sub

    ''' <summary>A default instance of the program's forms (My.Forms), the one its code calls by the class name.</summary>
    Friend Function Opened(Of T As Form)() As T
        Dim my As Type = GetType(Frm_main).Assembly.GetType("SelbeTo.My.MyProject")
        Dim forms As Object = my.GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(GetType(T).Name).GetValue(forms), T)
    End Function

    ''' <summary>A control or component field of a form (the designer's Friend fields).</summary>
    Friend Function Field(Of T)(ByVal owner As Object, ByVal name As String) As T
        Dim p = owner.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        If p IsNot Nothing Then Return CType(p.GetValue(owner), T)
        Return CType(owner.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(owner), T)
    End Function

    ''' <summary>
    ''' The main window as the main program opens it after its sign-in, in network mode: setting.ini
    ''' naming the server in the program's folder, the main program's company and system databases
    ''' open, its company and day, and the user's code handed over; then New Frm_main, shown. Its
    ''' load's sheet import throws here (no sheets, no OleDb under Mono) and, as a person pressing
    ''' Continue, the window goes on; its clock then reads the fiscal year.
    ''' </summary>
    Friend Function MainWindow() As Frm_main
        Dim dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.WriteAllLines(Path.Combine(dir, "setting.ini"), {Server(), "Fensaro_Sys", "1"})
        Environment.CurrentDirectory = dir
        Fensaro.set_data.NoeShabake = 1
        For Each con As Data.SqlClient.SqlConnection In {Fensaro.set_data.con, Fensaro.set_data.con_Sys}
            If con.State <> ConnectionState.Closed Then con.Close()
        Next
        Fensaro.set_data.con.ConnectionString = "server=" & Server() & ";database=FensaroCompany;user id=fensaro;password="
        Fensaro.set_data.con_Sys.ConnectionString = "server=" & Server() & ";database=Fensaro_Sys;user id=fensaro;password="
        Fensaro.set_data.con.Open()
        Fensaro.set_data.con_Sys.Open()
        Fensaro.set_data.databaseName = "FensaroCompany"
        Fensaro.set_data.date_roze = "1402/06/15"
        set_data.user_Id = User.ToString()
        SelbeTo.GogareshJameMostagel = False
        Dim fr As New Frm_main
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(o, e)
                                                                End Sub
        AddHandler Application.ThreadException, onError
        Try
            Run(Sub()
                    fr.Show()
                    Application.DoEvents()
                End Sub)
        Finally
            RemoveHandler Application.ThreadException, onError
        End Try
        Dim year = Field(Of ToolStripStatusLabel)(fr, "ToolStripStatusLabel19")
        For i = 1 To 100
            If year.Text.Trim() <> "" Then Exit For
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
        Return fr
    End Function

    ''' <summary>The reports window as its menu item on the main window opens it, shown (Load and Shown run), with report kind index.</summary>
    Friend Function ReportsWindow(ByVal index As Integer) As Frm_GozareshTajmi
        MainWindow()
        Dim f As Frm_GozareshTajmi = Opened(Of Frm_GozareshTajmi)()
        f.Show()
        Application.DoEvents()
        Field(Of ComboBox)(f, "ComboBox8").SelectedIndex = index
        Return f
    End Function

    ''' <summary>
    ''' Narrows the report scope as a user does (the province came with the user's rights): the county
    ''' picker moves county 05 over (for one council, its county); for one council, the district and
    ''' rural district pickers move all theirs and the council picker moves that council.
    ''' </summary>
    Friend Sub ChooseScope(ByVal f As Frm_GozareshTajmi, Optional ByVal council As String() = Nothing)
        Pick(f, "ButtonX1", If(council Is Nothing, "05", council(1)))
        If council Is Nothing Then Return
        Pick(f, "ButtonX2", Nothing)
        Pick(f, "ButtonX3", Nothing)
        Pick(f, "ButtonX4", council(4))
    End Sub

    ' Opens a picker with its button; in it, selects the listed row of that code and moves it over
    ' (ButtonX5), or moves all (ButtonX4).
    Private Sub Pick(ByVal f As Form, ByVal button As String, ByVal code As String)
        Run(Sub() Field(Of Button)(f, button).PerformClick(),
            Sub(w)
                If Not w.GetType().Name.StartsWith("Frm_EntakhabGozaresh") Then Return
                If code Is Nothing Then
                    Field(Of Button)(w, "ButtonX4").PerformClick()
                    Return
                End If
                Dim grid As Object = Field(Of Object)(w, "GridEX1")
                For i As Integer = 0 To grid.RowCount - 1
                    If grid.GetRow(i).Cells(0).Value.ToString().Trim() = code Then
                        grid.MoveTo(i)
                        grid.GetRow(i).Selected = True
                        Field(Of Button)(w, "ButtonX5").PerformClick()
                        Exit For
                    End If
                Next
            End Sub)
    End Sub

    ''' <summary>What a job put in its preview window (and the messages it showed), each closed as a person would.</summary>
    Friend Class Shown
        Public Report As ReportDocument
        Public Tables As New List(Of DataTable)
        Public Messages As New List(Of String)
        Public Forms As New List(Of Form)

        Public Function Param(ByVal name As String) As Object
            Return CType(Report.DataDefinition.ParameterFields(name), ParameterFieldDefinition).CurrentValue
        End Function
    End Class

    ''' <summary>Runs a job and collects what it shows; modal windows other than its wait window are closed (onForm works in each that is no preview first).</summary>
    Friend Function Run(ByVal job As Action, Optional ByVal onForm As Action(Of Form) = Nothing) As Shown
        Dim s As New Shown
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso Not TypeOf x Is SplashScreen).ToList()
                                       If s.Forms.Contains(f) Then Continue For
                                       s.Forms.Add(f)
                                       Dim v = f.Controls.OfType(Of CrystalReportViewer)().FirstOrDefault()
                                       If v IsNot Nothing Then
                                           s.Report = CType(v.ReportSource, ReportDocument)
                                           For Each p As TabPage In v.Controls.OfType(Of TabControl)().Single().TabPages
                                               s.Tables.Add(CType(p.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable))
                                           Next
                                       Else
                                           s.Messages.Add(String.Join(" ", Texts(f).Concat({MessageText(f)})))
                                           If onForm IsNot Nothing Then onForm(f)
                                       End If
                                       f.Close()
                                   Next
                               End Sub
        timer.Start()
        Try
            job()
        Finally
            timer.Stop()
        End Try
        Return s
    End Function

    ' A message box draws its text (Mono keeps it in the box's msgbox_text).
    Friend Function MessageText(ByVal f As Form) As String
        Dim t = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return If(t Is Nothing, "", Convert.ToString(t.GetValue(f)))
    End Function

    Private Function Texts(ByVal c As Control) As IEnumerable(Of String)
        Return Controls(c).Select(Function(x) x.Text)
    End Function

    ''' <summary>A control and all those inside it.</summary>
    Friend Function Controls(ByVal c As Control) As IEnumerable(Of Control)
        Return {c}.Concat(c.Controls.Cast(Of Control)().SelectMany(Function(x) Controls(x)))
    End Function

    ''' <summary>Presses a toolbar button of a form.</summary>
    Friend Sub Press(ByVal f As Form, ByVal button As String)
        Field(Of ToolStripItem)(f, button).PerformClick()
    End Sub
End Module
