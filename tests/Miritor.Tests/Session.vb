Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Reflection
Imports Miritor

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' What the payroll starts from: Fensaro's sign-in and its "payroll" entry (Frm_main.6.vb
' ButtonX4_Click, the village-council edition), the council the user then picks in the payroll's
' council picker (set_data.Lode), and a driver that works the payroll's windows as a person does.
Partial Public Class PayrollTests
    ' The council (dehyari) every test works in, registered once per run; a code of digits, as the
    ' country's coding gives it.
    Const Scope As String = "9901"
    Const CouncilName As String = "دهیاری آزمون"

    ' Today's Shamsi year: the payroll window takes the fiscal year that starts in it.
    Shared ReadOnly Year As Integer = New PersianCalendar().GetYear(Date.Now)

    Private Shared signedIn As Boolean

    ' The council Payroll picks: the test council unless a test signs into another.
    Private Shared Council As String = Scope

    ' Fensaro's state once its licence check has passed and the payroll entry ran: the company and
    ' system connections, the signed-in user (100, the council's administrator), the company, the
    ' edition (3, village councils), and the council registered in the company's coding.
    Private Shared Sub Session()
        If Not signedIn Then
            fensaro.GridBinding.Install()
            Fensaro.set_data.con.ConnectionString = Company
            Fensaro.set_data.con.Open()
            Fensaro.set_data.con_Sys.ConnectionString = Sys
            Fensaro.set_data.con_Sys.Open()
            Register()
            signedIn = True
        End If
        Miritor.set_data.id_shercat = 1
        Miritor.set_data.DatabaseName = "FensaroCompany"
        Miritor.set_data.buffer = Path.GetDirectoryName(GetType(set_data).Assembly.Location)
        Miritor.set_data.name_karbar = "مدیر"
        Miritor.set_data.name_shercat = "شرکت آزمون"
        Miritor.set_data.date_system = Year & "/01/01"
        Dim today As New PersianCalendar()
        Miritor.set_data.date_roze = String.Format("{0}/{1:00}/{2:00}", today.GetYear(Date.Now), today.GetMonth(Date.Now), today.GetDayOfMonth(Date.Now))
        Miritor.set_data.sal_system = Year
        Miritor.set_data.mah_system = 1
        Miritor.set_data.code_karbar = 100
        Miritor.set_data.demo = False
        Fensaro.set_narmafzar.NoeMali = 3
        Miritor.set_narmafzar.NoeMali = 3
        Miritor.set_narmafzar.payrol = True
        Miritor.set_data.set_data_mali_shardari()
    End Sub

    ' The session, and the council chosen once in the payroll's picker (set_data.Lode).
    Private Shared Sub SignIn()
        Session()
        If Miritor.set_data.code_dy <> Scope Then Payroll()
    End Sub

    ' The company Fensaro's company form writes (shercat), and the council as the company's coding
    ' holds it and the accounting program's council form registers it (sabt 1, then the payroll's
    ' defaults through SabtPhishfarzPayDeh and SabtPhishfarzPayDehNew, as that form calls them).
    ' The fiscal years of the council: the payroll's year form makes them only after reading the
    ' coding workbook through ACE OLE DB, which Mono lacks, and checking the licence's seat count.
    Private Shared Sub Register()
        ' SabtAvamaeHogog: the vendor lets the company define its own pay elements. The payroll
        ' refuses to save them while any company of the system lacks it, so the companies the
        ' other parts' tests made go first: this system holds the one company.
        Exec(Fensaro.set_data.con_Sys, "delete from shercat")
        Exec(Fensaro.set_data.con_Sys, "insert into shercat(id,name,database_name,flag,sabt,code_a,code_sh,code_dy,date_system,SabtAvamaeHogog) values(1,N'شرکت آزمون','FensaroCompany',0,1,'0','0',@p0,@p1,1)", Scope, Year & "/01/01")
        ' The version the sign-in stamps on a new company (Frm_vorod.4.vb).
        Query("insert into Soft_Version(version) values('1403008')")
        Query("insert into astan(code_a,name_a) values('0',N'استان')")
        Query("insert into shahrastan(code_a,code_sh,name_sh) values('0','0',N'شهرستان')")
        Query("insert into bakhsh(code_a,code_sh,code_b,name_b) values('0','0','0',N'بخش')")
        Query("insert into dahastan(code_a,code_sh,code_b,code_da,name_da) values('0','0','0','0',N'دهستان')")
        Query("insert into dehyari(code_a,code_sh,code_b,code_da,code_dy,name_dy,sabt) values('0','0','0','0',@p0,@p1,1)", Scope, CouncilName)
        Miritor.set_data.SabtPhishfarzPayDeh("0", "0", "0", "0", Scope)
        Miritor.set_data.SabtPhishfarzPayDehNew("0", "0", "0", "0", Scope)
        ' The council's chart of accounts as the accounting program holds it for each year: the
        ' personnel costs (group 7) with a wages account, which the pay elements are booked to.
        For Each y As Integer In {Year - 1, Year}
            Query("insert into p_sal_mali(code,name,shoro,payan,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@p0,@p1,@p2,@p3,1,0,'0','0','0','0',@p4)", y - Year + 2, CStr(y), y & "/01/01", y & "/12/29", Scope)
            Query("insert into sal_mali(code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values(@p0,@p1,@p2,@p3,'0','0','0','0',@p4)", y - Year + 2, CStr(y), y & "/01/01", y & "/12/29", Scope)
            Query("insert into kol_hasab(salmali,code_g,code_k,name_k,code_h,code_a,code_sh,code_b,code_da,code_dy) values(@p0,7,1,N'هزینه های پرسنلی','701','0','0','0','0',@p1)", y - Year + 2, Scope)
            Query("insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,code_h,code_a,code_sh,code_b,code_da,code_dy) values(@p0,7,1,1,N'حقوق و دستمزد','701001','0','0','0','0',@p1)", y - Year + 2, Scope)
            ' The current liabilities: the salaries payable, which the payroll voucher credits, and
            ' the tax withheld from them.
            Query("insert into kol_hasab(salmali,code_g,code_k,name_k,code_h,code_a,code_sh,code_b,code_da,code_dy) values(@p0,3,1,N'بدهی های جاری','301','0','0','0','0',@p1)", y - Year + 2, Scope)
            Query("insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,code_h,code_a,code_sh,code_b,code_da,code_dy) values(@p0,3,1,1,N'حقوق پرداختنی','301001','0','0','0','0',@p1)", y - Year + 2, Scope)
            Query("insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,code_h,code_a,code_sh,code_b,code_da,code_dy) values(@p0,3,1,2,N'مالیات حقوق پرداختنی','301002','0','0','0','0',@p1)", y - Year + 2, Scope)
        Next
    End Sub

    Private Shared Sub Exec(ByVal con As SqlConnection, ByVal sql As String, ByVal ParamArray values As Object())
        Using cmd As New SqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ' --- the driver: each stage runs once the window it works on shows ---

    Private Class Stage
        Public Ready As Func(Of Boolean)
        Public Act As Action
    End Class

    ' A stage that works on the window of type T once it is the one in front (the last modal
    ' window opened, message boxes aside).
    Private Shared Function Window(Of T As Form)(ByVal act As Action(Of T)) As Stage
        Return New Stage With {.Ready = Function() TypeOf Front() Is T, .Act = Sub() act(CType(Front(), T))}
    End Function

    Private Shared Function Front() As Form
        Return Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.Modal AndAlso Not IsMessageBox(f))
    End Function

    Private Shared Function IsMessageBox(ByVal f As Form) As Boolean
        Return f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic) IsNot Nothing
    End Function

    ' The messages the program showed during the last Payroll run, and how each question is
    ' answered (Yes unless Answer says otherwise).
    Private Shared Shown As New List(Of String)
    Private Shared Answer As Func(Of String, DialogResult) = Function(m) DialogResult.Yes

    ' Signs in, opens the payroll as Fensaro does for a village council (set_data.Lode), picks the
    ' council in the picker, then runs the stages on the payroll window and the windows they
    ' open; the payroll window is closed after the last stage.
    Private Shared Sub Payroll(ByVal ParamArray stages() As Object)
        Session()
        Dim all As New List(Of Stage)
        all.Add(Window(Of Form_Tarif_Deh_a)(Sub(picker)
                                                Dim grid As DataGridView = Field(Of DataGridView)(picker, "DataGridView1")
                                                Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells("code_dy").Value & "") = Council)
                                                grid.CurrentCell = row.Cells("name_dy")
                                                Invoke(picker, "DataGridView1_CellDoubleClick", grid, New DataGridViewCellEventArgs(0, row.Index))
                                            End Sub))
        For Each s As Object In stages
            If TypeOf s Is Stage Then all.Add(CType(s, Stage)) Else all.AddRange(CType(s, Stage()))
        Next
        all.Add(Window(Of Frm_Main_payroll)(Sub(main) main.Close()))
        Shown.Clear()
        Dim failure As Exception = Nothing
        Dim index As Integer = 0
        Dim starting As Boolean = False
        Dim refused As Integer = 0
        Dim deadline As Date = Date.Now.AddSeconds(90)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub(s, e)
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso IsMessageBox(x)).ToList()
                                       Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
                                       If box.DialogResult = DialogResult.None Then
                                           Shown.Add(text)
                                           box.DialogResult = Answer(text)
                                       End If
                                   Next
                                   If failure Is Nothing AndAlso Date.Now > deadline Then failure = New TimeoutException("stage " & index & " of " & all.Count & " never became ready; messages: " & String.Join(" / ", Shown))
                                   ' On a failure the windows are closed, the front one first, each from a timer
                                   ' of its own (closing may ask a question, answered here); one that refuses
                                   ' is disposed.
                                   If failure IsNot Nothing Then
                                       If Not starting Then
                                           starting = True
                                           Dim closer As New Timer With {.Interval = 1}
                                           AddHandler closer.Tick, Sub(s2, e2)
                                                                       closer.Stop()
                                                                       starting = False
                                                                       Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) Not IsMessageBox(x))
                                                                       If f Is Nothing Then Return
                                                                       refused += 1
                                                                       If refused > 20 Then f.Dispose() : refused = 0 Else f.Close()
                                                                   End Sub
                                           closer.Start()
                                       End If
                                       Return
                                   End If
                                   ' Each stage runs from a timer of its own: a window it opens runs a message
                                   ' loop of its own, in which this timer (not busy) goes on ticking.
                                   If Not starting AndAlso index < all.Count AndAlso all(index).Ready() Then
                                       Dim current As Stage = all(index)
                                       index += 1
                                       starting = True
                                       Dim shot As New Timer With {.Interval = 1}
                                       AddHandler shot.Tick, Sub(s2, e2)
                                                                 shot.Stop()
                                                                 starting = False
                                                                 Try
                                                                     current.Act()
                                                                 Catch ex As Exception
                                                                     failure = ex
                                                                 End Try
                                                             End Sub
                                       shot.Start()
                                   End If
                               End Sub
        ' An error no handler of the program catches ends the run (Mono's loop would hang on it).
        Dim uncaught As Threading.ThreadExceptionEventHandler = Sub(s, e) failure = If(failure, e.Exception)
        AddHandler Application.ThreadException, uncaught
        timer.Start()
        Try
            Miritor.set_data.Lode()
        Finally
            RemoveHandler Application.ThreadException, uncaught
            timer.Stop()
            timer.Dispose()
            Answer = Function(m) DialogResult.Yes
        End Try
        If failure IsNot Nothing Then Throw New Exception("Payroll run failed: " & failure.Message & "; messages: " & String.Join(" / ", Shown), failure)
        Assert.True(index = all.Count, "stages run: " & index & " of " & all.Count & "; messages: " & String.Join(" / ", Shown))
    End Sub

    ' Clicks a menu or side-bar item of the payroll window as a person does: it must be there.
    Private Shared Sub Click(ByVal owner As Form, ByVal item As String)
        Dim found As Object = Field(Of Object)(owner, item)
        If TypeOf found Is ToolStripItem Then
            Dim t As ToolStripItem = CType(found, ToolStripItem)
            Assert.True(t.Enabled AndAlso t.Available, item & " is not shown")
            t.PerformClick()
        ElseIf TypeOf found Is Button Then
            CType(found, Button).PerformClick()
        Else
            found.GetType().GetMethod("RaiseClick").Invoke(found, Nothing)
        End If
    End Sub

    Private Shared Sub Invoke(ByVal target As Object, ByVal routine As String, ByVal ParamArray args() As Object)
        Try
            target.GetType().GetMethod(routine, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub
End Class

Partial Public Class PayrollTests
    Private Shared Function AnswerYes() As Timer
        Shown.Clear()
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub(s, e)
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                       Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                       Shown.Add(f.Text & ":" & If(text Is Nothing, "", CStr(text.GetValue(f))))
                                       f.DialogResult = DialogResult.Yes
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function
End Class
