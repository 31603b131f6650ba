Imports System.Data.SqlClient
Imports System.Reflection
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports SelbeTo

' The program's forms and state share one session (modules, default form instances): one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' What the jobs need around them: a scope of one test council, the program's own windows as its
' menus open them, and the report each job shows in its preview window.
Friend Module Jobs
    Friend Const ScopeId As Integer = 9001
    Friend ReadOnly Codes As String() = {"90", "01", "02", "03", "t-dy"}

    ''' <summary>The server the stand-in of this test run answers on (SQLSTANDIN_SERVER, else this machine).</summary>
    Friend Function Server() As String
        Dim s As String = Environment.GetEnvironmentVariable("SQLSTANDIN_SERVER")
        Return If(String.IsNullOrEmpty(s), "127.0.0.1", s)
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

    ''' <summary>
    ''' What the start leaves (Frm_main Load): connections open, the year, today, the scope table's
    ''' columns; and the main program's company and system databases open for the cross reads.
    ''' </summary>
    Friend Sub Start(ByVal year As String)
        StartTests.SignIn()
        For Each c In {Fensaro.set_data.con, Fensaro.set_data.con_Sys}
            If c.State <> ConnectionState.Closed Then c.Close()
        Next
        Fensaro.set_data.con.ConnectionString = "server=" & Server() & ";database=FensaroCompany;user id=fensaro;password="
        Fensaro.set_data.con_Sys.ConnectionString = "server=" & Server() & ";database=Fensaro_Sys;user id=fensaro;password="
        Fensaro.set_data.con.Open()
        Fensaro.set_data.con_Sys.Open()
        set_data.databaseName = "FensaroCompany"
        set_data.id_salmali = year
        set_data.date_roze = year & "/06/15"
        set_data.user_Id = "9001"
        If dtIdDeh.Columns.Count = 0 Then
            For Each n In {"Id", "code_a", "code_sh", "code_b", "code_da", "code_dy"}
                dtIdDeh.Columns.Add(n, GetType(String))
            Next
            For Each n In {"SabtOs", "SabtSh", "SabtBa", "SabtDa", "SabtDy"}
                dtIdDeh.Columns.Add(n, GetType(Boolean))
            Next
            dtIdDeh.Columns.Add("Sath", GetType(String))
        End If
        Clean()
    End Sub

    ''' <summary>One council in the system and consolidated databases, chosen as the report scope.</summary>
    Friend Sub OneCouncilInScope()
        Dim c = Codes
        Exec(set_data.con_Sys, "insert into dehyarientekab (Id, code_a, code_sh, code_b, code_da, code_dy, SabtOs, SabtSh, SabtBa, SabtDa, SabtDy, Sath) values (@p0, @p1, @p2, @p3, @p4, @p5, 1, 1, 1, 1, 1, '5')", ScopeId, c(0), c(1), c(2), c(3), c(4))
        Council()
        modPublic.IdDeh = ScopeId.ToString
    End Sub

    Friend Sub Council()
        Dim c = Codes
        Exec(set_data.con_Sys, "insert into shahrastan (code_a, code_sh, name_sh) values (@p0, @p1, N'شهرستان آزمون')", c(0), c(1))
        Exec(set_data.con_Sys, "insert into bakhsh (code_a, code_sh, code_b, name_b) values (@p0, @p1, @p2, N'بخش آزمون')", c(0), c(1), c(2))
        Exec(set_data.con_Sys, "insert into dehyari (code_a, code_sh, code_b, code_da, code_dy, name_dy) values (@p0, @p1, @p2, @p3, @p4, N'دهیاری آزمون')", c(0), c(1), c(2), c(3), c(4))
        Exec(set_data.con, "insert into dehyari (code_a, code_sh, code_b, code_da, code_dy, name_dy, Sabt) values (@p0, @p1, @p2, @p3, @p4, N'دهیاری آزمون', 1)", c(0), c(1), c(2), c(3), c(4))
        Exec(Fensaro.set_data.con, "insert into dehyari (code_a, code_sh, code_b, code_da, code_dy, name_dy, sabt) values (@p0, @p1, @p2, @p3, @p4, N'دهیاری آزمون', 1)", c(0), c(1), c(2), c(3), c(4))
    End Sub

    ''' <summary>A voucher of the test council: one line on account g/k/m/t/t2 with its debit and credit.</summary>
    Friend Sub Voucher(ByVal year As Integer, ByVal no As Integer, ByVal day As String, ByVal g As Integer, ByVal k As Integer, ByVal m As Integer, ByVal t As Integer, ByVal t2 As Integer, ByVal bad As Decimal, ByVal bas As Decimal)
        Dim c = Codes
        If Query(set_data.con, "select code_s from sanad1 where salmali=@p0 and code_s=@p1 and code_dy=@p2", year, no, c(4)).Rows.Count = 0 Then
            Exec(set_data.con, "insert into sanad1 (salmali, code_s, date_s, sharh, noe, sabt_m, id, code_a, code_sh, code_b, code_da, code_dy) values (@p0, @p1, @p2, N'سند آزمون', 0, 1, 0, @p3, @p4, @p5, @p6, @p7)", year, no, day, c(0), c(1), c(2), c(3), c(4))
        End If
        Dim r As Integer = Query(set_data.con, "select r from sanad2 where salmali=@p0 and code_s=@p1 and code_dy=@p2", year, no, c(4)).Rows.Count + 1
        Exec(set_data.con, "insert into sanad2 (salmali, code_s, r, code_g, code_k, code_m, code_t, code_t2, mab_bad, mab_bas, sharh_articl, code_a, code_sh, code_b, code_da, code_dy) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, N'ردیف', @p10, @p11, @p12, @p13, @p14)",
             year, no, r, g, k, m, t, t2, bad, bas, c(0), c(1), c(2), c(3), c(4))
    End Sub

    ''' <summary>An account of the test council's chart (Coding), any level.</summary>
    Friend Sub Account(ByVal year As Integer, ByVal g As Integer, ByVal k As Integer, ByVal m As Integer, ByVal t As Integer, ByVal t2 As Integer, ByVal name As String, Optional ByVal dy As String = Nothing)
        Dim c = Codes
        Exec(set_data.con, "insert into Coding (CodeA, CodeSh, CodeB, CodeDa, CodeDy, salmali, codeg, codek, CodeM, codet1, codet2, CodeH, name, Sath, Sabt) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, '', @p11, 5, 0)",
             c(0), c(1), c(2), c(3), If(dy, c(4)), year, g, k, m, t, t2, name)
    End Sub

    ''' <summary>A revenue budget line of the test council: approved, amended-approved amounts and current share (%).</summary>
    Friend Sub RevenueBudget(ByVal year As Integer, ByVal g As Integer, ByVal k As Integer, ByVal m As Integer, ByVal t As Integer, ByVal t2 As Integer, ByVal approved As Decimal, ByVal amended As Decimal, ByVal share As Double)
        Dim c = Codes
        Exec(set_data.con, "insert into budje_pishnahadi_daramad (salmali, code_g, code_k, code_m, code_t, code_t2, mab_boje_p, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem, mab_boje_motamem_p, code_a, code_sh, code_b, code_da, code_dy) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p6, @p8, @p7, @p8, @p7, @p9, @p10, @p11, @p12, @p13)",
             year, g, k, m, t, t2, approved, amended, share, c(0), c(1), c(2), c(3), c(4))
    End Sub

    ''' <summary>Removes what the tests seeded (all rows of the test council and the test scope).</summary>
    Friend Sub Clean()
        Dim dy = Codes(4)
        For Each t In {"sanad1", "sanad2", "Coding", "dehyari", "budje_pishnahadi_daramad", "budje_pishnahadi_hazinejari", "zamayem", "Ersal", "sal_mali"}
            Exec(set_data.con, "delete from " & t & " where " & If(t = "Coding", "CodeDy", "code_dy") & " = @p0", dy)
        Next
        Exec(set_data.con, "delete from Coding where CodeA = @p0", Codes(0))
        Exec(set_data.con_Sys, "delete from dehyarientekab where Id = @p0 or code_a = @p1", ScopeId, Codes(0))
        For Each t In {"shahrastan", "bakhsh", "dehyari"}
            Exec(set_data.con_Sys, "delete from " & t & " where code_a = @p0", Codes(0))
        Next
        Exec(Fensaro.set_data.con, "delete from dehyari where code_a = @p0", Codes(0))
        Exec(Fensaro.set_data.con_Sys, "delete from UserD where id = @p0", 9001)
        modPublic.IdDeh = "0"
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

    ''' <summary>The reports window as its menu item opens it, shown (Load and Shown run) with report kind index.</summary>
    Friend Function ReportsWindow(ByVal index As Integer) As Frm_GozareshTajmi
        Dim f As Frm_GozareshTajmi = Opened(Of Frm_GozareshTajmi)()
        f.Show()
        Application.DoEvents()
        Field(Of ComboBox)(f, "ComboBox8").SelectedIndex = index
        Return f
    End Function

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
        Return {c.Text}.Concat(c.Controls.Cast(Of Control)().SelectMany(Function(x) Texts(x)))
    End Function

    ''' <summary>Presses a toolbar button of a form.</summary>
    Friend Sub Press(ByVal f As Form, ByVal button As String)
        Field(Of ToolStripItem)(f, button).PerformClick()
    End Sub

    ''' <summary>
    ''' The main window as the main program opens it in network mode (setting.ini naming the server,
    ''' NoeShabake = 1, a company), shown; its load's sheet import throws here (no sheets, no OleDb
    ''' under Mono) and, as a person pressing Continue, the window goes on.
    ''' </summary>
    Friend Function MainWindow() As Frm_main
        Dim dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.WriteAllLines(Path.Combine(dir, "setting.ini"), {Server(), "Fensaro_Sys", "1"})
        Environment.CurrentDirectory = dir
        Fensaro.set_data.NoeShabake = 1
        Fensaro.set_data.databaseName = "FensaroCompany"
        Exec(set_data.con_Sys, "delete from shercat where id = 900")
        Exec(set_data.con_Sys, "insert into shercat (id, name, database_name) values (900, N'test', 'FensaroCompany')")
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
        Return fr
    End Function
End Module
