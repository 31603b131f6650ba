Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Reflection
Imports calriro

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What Fensaro hands calriro before `New calriro.Form_Main_mali_a1` (Frm_main.7.vb ButtonX5_Click, the
''' company entry, NoeMali 2): its open connections to the SQL Server stand-in, the signed-in user
''' (code 1, password encrypted with the key that entry uses), the organisation codes the module's
''' start sets for a company ('0') and the chosen fiscal year. The user's rights row in Vorod_mali is
''' the one the start (malisharhdar) reads into set_data.dtab.
''' </summary>
Module SignedIn
    ' The stand-in the run started; CALRIRO_TEST_SQL names another (host,port) when 1433 is busy.
    ReadOnly Server As String = If(Environment.GetEnvironmentVariable("CALRIRO_TEST_SQL"), "127.0.0.1")
    ' The fiscal year's code (sal_mali.code, the salmali column of every table) and its Shamsi year.
    Public Const Year As Integer = 9001
    Public Const Sal As Integer = 1403
    Private Started As Boolean

    Sub Connect()
        If Started Then Return
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do While dir IsNot Nothing AndAlso Not File.Exists(Path.Combine(dir, "build.sh"))
            dir = Path.GetDirectoryName(dir)
        Loop
        Dim bin As String = Path.Combine(If(dir, "."), "bin")
        AddHandler AppDomain.CurrentDomain.AssemblyResolve,
            Function(s, e)
                Dim name As String = New AssemblyName(e.Name).Name
                For Each ext As String In {".exe", ".dll"}
                    If File.Exists(Path.Combine(bin, name & ext)) Then Return Assembly.LoadFrom(Path.Combine(bin, name & ext))
                Next
                Return Nothing
            End Function
        Open(bin)
        Started = True
    End Sub

    ' Kept apart so that the Fensaro types load only after the resolver above is in place.
    Private Sub Open(bin As String)
        Dim login As String = "user id=fensaro; password="
        Fensaro.set_data.con = New SqlConnection("server=" & Server & "; database=FensaroCompany; " & login)
        Fensaro.set_data.con_Sys = New SqlConnection("server=" & Server & "; database=Fensaro_Sys; " & login)
        Fensaro.set_data.conImage = New SqlConnection("server=" & Server & "; database=FensaroCompanyImage; " & login)
        Fensaro.set_data.ServerName = "127.0.0.1"
        set_narmafzar.NoeMali = 2
        set_data.buffer = bin
        set_data.DatabaseName = "FensaroCompany"
        set_data.code = "1"
        set_data.ramz = Encrypt.EncryptText("1", "alid")
        set_data.name_karbar = "کاربر : test"
        ' The company chosen (Frm_EP_Company1 puts its name in the status bar), which the entry hands on.
        Fensaro.set_data.name_shercat = "شهرداری آزمون"
        Organisation()
        set_data.id_salmali = Year
        set_data.salmali = Sal
        ' Today's Shamsi date, which the module's main window sets at its start (Form_Main_mali_a1).
        Dim pc As New PersianCalendar
        set_data.date_roze = pc.GetYear(Date.Now) & "/" & pc.GetMonth(Date.Now).ToString("00") & "/" & pc.GetDayOfMonth(Date.Now).ToString("00")
        Exec("delete from Vorod_mali where code=1", sys:=True)
        ' A user with every right: each column of the row beside the user's code, name and password.
        Dim cols = Query("select * from Vorod_mali where 1=0", sys:=True).Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).Where(Function(c) Not {"code", "name", "ramze"}.Contains(c)).ToList()
        Exec("insert into Vorod_mali (code,name,ramze," & String.Join(",", cols) & ") values (1,N'test',@r," & String.Join(",", cols.Select(Function(c) "1")) & ")", sys:=True, args:={"@r", set_data.ramz})
        set_data.dtab = Query("select * from Vorod_mali where code=1", sys:=True)
        fensaro.GridBinding.Install()
    End Sub

    ''' <summary>The company the entry hands on: its name and the organisation codes of a company ('0').</summary>
    Sub Organisation()
        set_data.name_shercat = Fensaro.set_data.name_shercat
        set_data.code_a = "0" : set_data.code_sh = "0" : set_data.code_b = "0" : set_data.code_da = "0" : set_data.code_dy = "0"
    End Sub

    Function Query(sql As String, Optional sys As Boolean = False, Optional args As Object() = Nothing) As DataTable
        Dim t As New DataTable
        Using a As New SqlDataAdapter(Command(sql, sys, args))
            a.Fill(t)
        End Using
        Return t
    End Function

    Sub Exec(sql As String, Optional sys As Boolean = False, Optional args As Object() = Nothing)
        Command(sql, sys, args).ExecuteNonQuery()
    End Sub

    Private Function Command(sql As String, sys As Boolean, args As Object()) As SqlCommand
        Dim c As New SqlCommand(sql, If(sys, ClsFunction.setconsys(), ClsFunction.setcon()))
        If args IsNot Nothing Then
            For i As Integer = 0 To args.Length - 1 Step 2
                c.Parameters.AddWithValue(CStr(args(i)), args(i + 1))
            Next
        End If
        Return c
    End Function

    ''' <summary>A balanced voucher of the test year: line 1 debit, line 2 credit.</summary>
    Sub SeedVoucher(code_s As Integer, amount As Decimal, Optional posted As Boolean = False)
        Exec("delete from sanad1 where salmali=@y and code_s=@s and code_dy='0'; delete from sanad2 where salmali=@y and code_s=@s and code_dy='0'", args:={"@y", Year, "@s", code_s})
        Exec("insert into sanad1 (salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,id,noe,barasi,tayid,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,'1403/01/15',N'آزمایش',1,@p,0,0,0,0,0,'0','0','0','0','0')",
             args:={"@y", Year, "@s", code_s, "@p", posted})
        For r As Integer = 1 To 2
            Exec("insert into sanad2 (salmali,code_s,r,code_g,code_k,code_m,code_t,code_t2,mab_bad,mab_bas,sharh_articl,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,@r,@g,1,1,0,0,@bd,@bs,N'آزمایش','0','0','0','0','0')",
                 args:={"@y", Year, "@s", code_s, "@r", r, "@g", If(r = 1, 1, 3), "@bd", If(r = 1, amount, 0D), "@bs", If(r = 2, amount, 0D)})
        Next
    End Sub

    ''' <summary>Cash (1-1-1) and a payable (3-1-1) in the test year's chart, as the vouchers use them.</summary>
    Sub SeedChart()
        For Each g As Integer In {1, 3}
            Exec("delete from kol_hasab where salmali=@y and code_g=@g and code_k=1 and code_dy='0'; delete from moein_hasab where salmali=@y and code_g=@g and code_k=1 and code_m=1 and code_dy='0'", args:={"@y", Year, "@g", g})
            Exec("insert into kol_hasab (salmali,code_g,code_k,name_k,code_h,code_a,code_sh,code_b,code_da,code_dy) values (@y,@g,1,@n,@h,'0','0','0','0','0')", args:={"@y", Year, "@g", g, "@n", If(g = 1, "صندوق", "بستانکاران"), "@h", g & "01"})
            Exec("insert into moein_hasab (salmali,code_g,code_k,code_m,name_m,code_h,code_a,code_sh,code_b,code_da,code_dy) values (@y,@g,1,1,@n,@h,'0','0','0','0','0')", args:={"@y", Year, "@g", g, "@n", If(g = 1, "صندوق", "بستانکاران"), "@h", g & "01001"})
        Next
    End Sub

    ''' <summary>The module's own instance of a form (My.Forms), the one its menus open and other forms read.</summary>
    Function DefaultForm(name As String) As Form
        Dim forms As Object = GetType(set_data).Assembly.GetType("calriro.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(name).GetValue(forms), Form)
    End Function

    ''' <summary>Shows the form and lets the message loop go idle once, as after a person opens it.</summary>
    Sub Showing(f As Form)
        f.Show()
        Application.DoEvents()
        Application.RaiseIdle(EventArgs.Empty)
    End Sub

    Function Ctl(Of T As Control)(f As Form, name As String) As T
        Dim p = f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.IgnoreCase)
        If p IsNot Nothing Then Return CType(p.GetValue(f), T)
        Return CType(f.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.IgnoreCase).GetValue(f), T)
    End Function

    Sub SetMember(f As Object, name As String, value As Object)
        Dim fl = f.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.IgnoreCase)
        If fl IsNot Nothing Then fl.SetValue(f, value) Else f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.IgnoreCase).SetValue(f, value)
    End Sub

    Sub Invoke(f As Object, name As String, ParamArray args As Object())
        Try
            f.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(f, args)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>Runs the job while the person answers each question Yes; returns the messages shown.</summary>
    Function AnsweringYes(job As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub(s, e)
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                       ' Mono's message box keeps its text in a field rather than a label.
                                       Dim text = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                       seen.Add(f.GetType().Name & ":" & If(text IsNot Nothing, CStr(text.GetValue(f)), String.Join("|", f.Controls.Cast(Of Control).Select(Function(c) c.Text))))
                                       f.DialogResult = DialogResult.Yes
                                   Next
                               End Sub
        timer.Start()
        Try
            job()
        Finally
            timer.Stop()
        End Try
        Return seen
    End Function

    ReadOnly Property ThisShamsiYear As Integer
        Get
            Return New PersianCalendar().GetYear(Date.Now)
        End Get
    End Property
End Module
