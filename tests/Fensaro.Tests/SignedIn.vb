Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Windows.Forms
Imports Fensaro

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the start leaves once the licence check has passed: the connections set_data holds, to the
''' SQL Server stand-in (127.0.0.1) with the system database Fensaro_Sys and the company database
''' FensaroCompany.
''' </summary>
Module SignedIn
    ''' <summary>The stand-in this run talks to: SQLSTANDIN_SERVER (e.g. "127.0.0.1,14371"), else this machine.</summary>
    ReadOnly Property Server As String
        Get
            Dim s As String = Environment.GetEnvironmentVariable("SQLSTANDIN_SERVER")
            Return If(String.IsNullOrEmpty(s), "127.0.0.1", s)
        End Get
    End Property

    Sub Connect()
        Dim login As String = "user id=fensaro; password="
        If set_data.con_Sys.State <> ConnectionState.Open Then
            set_data.con_Sys.ConnectionString = "server=" & Server & "; database=Fensaro_Sys; " & login
            set_data.con_Sys.Open()
        End If
        If set_data.con.State <> ConnectionState.Open Then
            set_data.con.ConnectionString = "server=" & Server & "; database=FensaroCompany; " & login
            set_data.con.Open()
        End If
        If set_data.con.Database <> "FensaroCompany" Then set_data.con.ChangeDatabase("FensaroCompany")
        ' Choosing the company (Frm_EP_Company1.entakhab) points the upload connection at it too.
        If set_data.conErsal.State <> ConnectionState.Open Then
            set_data.conErsal.ConnectionString = set_data.con.ConnectionString
            set_data.conErsal.Open()
        End If
        ' The start takes the server's date (Frm_vorod Load: select CURRENT_TIMESTAMP).
        If modPublic.dRemoteDate = Nothing Then modPublic.dRemoteDate = Convert.ToDateTime(New SqlCommand("select CURRENT_TIMESTAMP", set_data.con_Sys).ExecuteScalar())
        ' The start (Frm_vorod.Lode) reads the server from setting.ini.
        CType(SignInTests.DefaultForm("Frm_vorod"), Frm_vorod).sting1 = Server
        ' The start's upgrade (Frm_vorod.Lode) adds this column to the system database.
        Try
            objDbfunctions.FunQry_Sys("ALTER TABLE [dbo].[shercat] ADD [pishfarz] [bit]  NOT NULL CONSTRAINT [DF_shercat_pishfarz] DEFAULT ((0))", ClsFunction.DataType.DataTable)
        Catch ex As Exception
        End Try
    End Sub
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
