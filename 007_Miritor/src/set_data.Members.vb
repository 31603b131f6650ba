Imports System.Data.SqlClient
Imports System.Globalization

''' <summary>
''' The rest of set_data: the session Fensaro hands over when it opens the payroll (Frm_main,
''' ButtonX4_Click), the attachment context Bravara sets before it shows SFormZamayem, the city
''' picker's results, and the routines the forms call on set_data.
''' </summary>
Partial Public Class set_data
    ' Session, set by Fensaro before the payroll opens.
    Public Shared ServerName As String = ""
    Public Shared DatabaseName As String = ""
    Public Shared buffer As String = ""
    Public Shared demo As Boolean
    Public Shared takkarbar As Boolean
    Public Shared code_karbar As Integer
    Public Shared name_karbar As String = ""
    Public Shared name_shercat As String = ""
    Public Shared id_shercat As Integer
    Public Shared date_system As String = ""
    Public Shared sal_system As Integer
    Public Shared mah_system As Integer
    Public Shared user_pas As String = ""
    Public Shared user_name As String = ""
    Public Shared sting1 As String = ""
    Public Shared ramz As String = ""
    Public Shared AllowUpgradesDate As String = ""
    Public Shared DatePoshtibani As String = ""

    ''' <summary>The company database: the connection Fensaro opened for the chosen company.</summary>
    Public Shared ReadOnly Property con As SqlConnection
        Get
            Return Fensaro.set_data.con
        End Get
    End Property

    ''' <summary>Today's Shamsi date as Fensaro's session holds it.</summary>
    Public Shared Property date_roze As String
        Get
            Return Fensaro.set_data.date_roze
        End Get
        Set(ByVal value As String)
            Fensaro.set_data.date_roze = value
        End Set
    End Property

    Public Shared ReadOnly Property BSH As Integer
        Get
            Return Fensaro.set_data.BSH
        End Get
    End Property

    Public Shared ReadOnly Property shorab As String
        Get
            Return Fensaro.set_data.shorab
        End Get
    End Property

    ' The attachment context (FrmName, CodeRadif, HasId, ...) is in set_data.Zamayem.vb.

    ' The city picker's choice (Frm_liste_shahrha).
    Public Shared code_keshvar As String = ""
    Public Shared code_ostan As String = ""
    Public Shared code_shahr As String = ""
    Public Shared name_ostan As String = ""
    Public Shared name_shahr As String = ""
    Public Shared pish_shomare_shahr As String = ""

    ''' <summary>The chosen payroll fiscal year (p_sal_mali.code), as the leave forms name it.</summary>
    Public Shared ReadOnly Property salmali As Integer
        Get
            Return id_salmali
        End Get
    End Property

    ''' <summary>The start year of the chosen payroll fiscal year (p_sal_mali.shoro); 0 when none.</summary>
    Public Shared Function salsalmali() As Integer
        Dim dt As DataTable = FunQryCmd(Sql("select shoro from p_sal_mali where code=@code and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@code", id_salmali))
        If dt.Rows.Count < 1 Then Return 0
        Return Val(Mid(dt.Rows(0).Item(0).ToString, 1, 4))
    End Function

    ''' <summary>A query with the organisation codes and the given (name, value) pairs as parameters.</summary>
    Private Shared Function Sql(ByVal text As String, ByVal ParamArray pairs() As Object) As SqlCommand
        Dim cmd As New SqlCommand(text, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        For i As Integer = 0 To pairs.Length - 2 Step 2
            If cmd.Parameters.Contains(CStr(pairs(i))) Then
                cmd.Parameters(CStr(pairs(i))).Value = pairs(i + 1)
            Else
                cmd.Parameters.AddWithValue(CStr(pairs(i)), pairs(i + 1))
            End If
        Next
        Return cmd
    End Function

    Private Overloads Shared Function FunQryCmd(ByVal cmd As SqlCommand) As DataTable
        Dim dt As New DataTable
        Try
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        Catch ex As Exception
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' The village council's payroll: the council is chosen in Form_Tarif_Deh_a; opened from
    ''' Fensaro (the payroll window not yet shown), the payroll window then opens for it.
    ''' </summary>
    Public Shared Sub Lode()
        Dim council As String = code_a & "/" & code_sh & "/" & code_b & "/" & code_da & "/" & code_dy
        Form_Tarif_Deh_a.ShowDialog()
        Form_Tarif_Deh_a.Dispose()
        ' Another council: the previous council's fiscal year is not its own. Its year of today's
        ' Shamsi year is taken, as the payroll window takes it at its start, and the accounting
        ' program (whose session the forms that import calriro.set_data read) gets the council.
        If council <> code_a & "/" & code_sh & "/" & code_b & "/" & code_da & "/" & code_dy Then
            id_salmali = 0
            setSalmali(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4))
            set_data_mali_shardari()
        End If
        For Each f As Form In Application.OpenForms
            If TypeOf f Is Frm_Main_payroll AndAlso f.Visible Then Exit Sub
        Next
        If code_dy Is Nothing OrElse code_dy = "" Then Exit Sub
        ' The default instance: the payroll's forms address the main window through it.
        My.Forms.Frm_Main_payroll.ShowDialog()
        My.Forms.Frm_Main_payroll.Dispose()
    End Sub

    ''' <summary>
    ''' Hands the payroll's context to the accounting program (calriro) before one of its windows
    ''' (voucher, cheque book, settings) is shown: the same company, organisation and fiscal year.
    ''' </summary>
    Public Shared Sub set_data_mali_shardari()
        calriro.set_data.id_shercat = id_shercat
        calriro.set_data.name_shercat = name_shercat
        calriro.set_data.name_karbar = name_karbar
        calriro.set_data.DatabaseName = DatabaseName
        calriro.set_data.buffer = buffer
        calriro.set_data.date_roze = date_roze
        calriro.set_data.user_name = user_name
        calriro.set_data.user_pas = user_pas
        calriro.set_data.ramz = ramz
        calriro.set_data.demo = demo
        calriro.set_data.takkarbar = takkarbar
        calriro.set_data.AllowUpgradesDate = AllowUpgradesDate
        calriro.set_data.DatePoshtibani = DatePoshtibani
        calriro.set_data.code_a = code_a
        calriro.set_data.code_sh = code_sh
        calriro.set_data.code_b = code_b
        calriro.set_data.code_da = code_da
        calriro.set_data.code_dy = code_dy
        ' The accounting fiscal year (sal_mali) that starts in the payroll year's Shamsi year.
        Dim sal As Integer = If(DateSalentekhabi > 0, DateSalentekhabi, salsalmali())
        If sal > 0 Then
            Dim dt As DataTable = FunQryCmd(Sql("select code,name,shoro from sal_mali where substring(shoro,1,4)=@sal and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", "@sal", CStr(sal)))
            If dt.Rows.Count > 0 Then
                calriro.set_data.id_salmali = Val(dt.Rows(0)("code").ToString)
                calriro.set_data.salmali = sal
                calriro.set_data.NameSalmali = "سال مالی :" & Trim(dt.Rows(0)("name").ToString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the accounting codes of the pay elements for the chosen fiscal year, from the coding
    ''' workbook of the edition: the village councils' coding (setcodingavamelDeh).
    ''' </summary>
    Public Shared Sub setcodingavamelSharhdari()
        If set_narmafzar.NoeMali = 3 Then setcodingavamelDeh()
    End Sub

    ''' <summary>
    ''' The chart-of-accounts codes of the bank accounts and the two conditions built on them (as
    ''' calriro's set_code_bank): the edition's default, replaced by the "بانکها" row of pish_farz.
    ''' </summary>
    Public Shared Sub set_code_bank()
        Dim code_g_bank As Integer = 1
        If set_narmafzar.NoeMali <> 3 Then
            code_k_bank = 11
            code_m_bank = 2
        Else
            code_k_bank = 12
            code_m_bank = 0
        End If
        If set_narmafzar.NoeMali = 4 Then
            code_k_bank = 3
            code_m_bank = 0
        End If
        Dim dt As DataTable = FunQryCmd(Sql("select code_g,code_k,code_m from pish_farz where code_g>0 and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and name_h=N'بانکها'", "@salmali", id_salmali))
        If dt.Rows.Count > 0 Then
            code_g_bank = Val(dt.Rows(0)("code_g").ToString)
            code_k_bank = Val(dt.Rows(0)("code_k").ToString)
            code_m_bank = Val(dt.Rows(0)("code_m").ToString)
        End If
        shart_bank = ""
        If code_k_bank > 0 Then shart_bank = " and code_g='" & code_g_bank & "' and code_k=" & code_k_bank
        If code_m_bank > 0 Then shart_bank &= " and code_m=" & code_m_bank
        ' Ends in " and ": callers write "salmali = ..." after it. Bank accounts count only at the
        ' detail level (code_t > 0).
        ShartCodeHesab = " (code_g<>'" & code_g_bank & "' or (code_g='" & code_g_bank & "' and code_k<>'" & code_k_bank & "') or (code_g='" & code_g_bank & "' and code_k='" & code_k_bank & "' and code_t>'0')) and "
    End Sub

    ''' <summary>The days of Shamsi month mah in the chosen fiscal year: a whole month's work.</summary>
    Public Shared Function setrozmar(ByVal mah As Integer) As Integer
        If mah < 1 OrElse mah > 12 Then Return 30
        Dim sal As Integer = If(DateSalentekhabi > 0, DateSalentekhabi, salsalmali())
        If sal < 1 OrElse sal > 9377 Then Return If(mah <= 6, 31, 30)
        Return New PersianCalendar().GetDaysInMonth(sal, mah)
    End Function

    ''' <summary>
    ''' The default payroll setup of a new organisation (village council): the two tax groups that the
    ''' default tax tables refer to, the defaults of SabtPhishfarzPayDehNew (the savings organisation,
    ''' branch and deduction, the tax tables, and last those of 1398; DehNew goes first: once the 1398
    ''' overtime exists it returns before its own), then the tax deduction (مالیات, which the calculation
    ''' computes and the payroll voucher books to the account set for it in معرفی کسورات). The tax comes
    ''' after the fixed savings deduction, as one a user adds does (max_olaviat), not at priority 1:
    ''' معرفی کسورات keeps 1, 2, 6 and 9 from being edited, and the tax's account is set there.
    ''' </summary>
    Public Shared Sub SabtPhishfarzPayDeh(ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String)
        Dim groups() As String = {"گروه 50 درصدی", "گروه عادی"}
        For i As Integer = 0 To groups.Length - 1
            Dim cmd As New SqlCommand("if not exists (select * from p_gorohe_maliati where code_gorohe_maliati=@code and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy) " & _
                "insert into p_gorohe_maliati(code_gorohe_maliati,name_gorohe_maliati,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@code,@name,1,0,@code_a,@code_sh,@code_b,@code_da,@code_dy)", ClsFunction.setcon())
            cmd.Parameters.AddWithValue("@code", CStr(i + 1))
            cmd.Parameters.AddWithValue("@name", groups(i))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
            cmd.ExecuteNonQuery()
        Next
        SabtPhishfarzPayDehNew(code_a, code_sh, code_b, code_da, code_dy)
        Dim tax As New SqlCommand("if not exists (select * from p_av_moarefi_kosorat where name_kosorat=N'مالیات' and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy) " & _
            "insert into p_av_moarefi_kosorat(name_kosorat,noe_kosorat,code_t,code_m,code_k,code_g,sabt,flag,olaviat,parameter,sort,code_t2,code_a,code_sh,code_b,code_da,code_dy) " & _
            "select N'مالیات',N'محاسباتی',0,0,0,0,1,0,isnull(max(olaviat),0)+1,'kosorat'+cast(isnull(max(olaviat),0)+1 as nvarchar(10)),isnull(max(sort),0)+1,0,@code_a,@code_sh,@code_b,@code_da,@code_dy from p_av_moarefi_kosorat where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        For Each pair As String() In {({"@code_a", code_a}), ({"@code_sh", code_sh}), ({"@code_b", code_b}), ({"@code_da", code_da}), ({"@code_dy", code_dy})}
            tax.Parameters.AddWithValue(pair(0), pair(1))
        Next
        tax.ExecuteNonQuery()
    End Sub

    ''' <summary>The default payroll setup of a company (general edition, one organisation: codes 0).</summary>
    Public Shared Sub SabtPhishfarzMali(ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String)
        SabtPhishfarzPayDeh(code_a, code_sh, code_b, code_da, code_dy)
    End Sub

    ''' <summary>The default payroll setup of a municipality or organisation (one organisation: codes 0).</summary>
    Public Shared Sub SabtPhishfarzPayShahrdari(ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String)
        SabtPhishfarzPayDeh(code_a, code_sh, code_b, code_da, code_dy)
    End Sub

    ''' <summary>
    ''' False when the village-information system (Bravara) holds records of the village council
    ''' keyed "code_a/code_sh/code_b/code_da/code_dy": it may then not be deleted.
    ''' </summary>
    Public Shared Function TestDeletInfodeh(ByVal codes As String) As Boolean
        For Each table As String In New String() {"Table_ER_Khanevar", "Table_ER_Parvane", "Table_ER_Zamin", "Table_ER_Amaken_Om", "Table_ER_Amaken_Kh", "Table_ER_Adavat"}
            Try
                Dim cmd As New SqlCommand("select count(*) from " & table & " where code_dy=@code_dy", ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@code_dy", codes)
                If Val(cmd.ExecuteScalar & "") > 0 Then Return False
            Catch ex As Exception
            End Try
        Next
        Return True
    End Function

    ''' <summary>Deletes the payroll data (setup, staff, decrees, monthly input and results) of a deleted village council.</summary>
    Public Shared Sub DeleteDehyariPay(ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String)
        For Each table As String In New String() {"p_sal_mali", "p_estekhdam", "p_gorohe_maliati", "p_jadvale_maliati", "p_jadval_peyvastmaliat", _
                "p_etlate_persnel", "p_ep_adres", "p_ep_bank", "p_ep_bime_sarbarg", "p_ep_famil", "p_ep_hasab", "p_ep_maliat", "p_ep_sabege", "p_ep_sayer", "p_ep_tahsilat", _
                "p_av_karkard", "p_av_karkard_khososiat", "p_av_moarefi_mazaya", "p_av_mazaya_khososiat", "p_avmazaya_mohasebat", "p_mazaya_estekhdam_hesab", _
                "p_av_moarefi_kosorat", "p_av_kosorat_khososiat", "p_avkosorat_mohasebat", "p_av_moarefi_taahodat", _
                "p_Ev_Ahkam_Moshakhasat", "p_Ev_Ahkam_Hogog", "p_Ev_Ahkam_Sayer", "p_Ev_Hokm_Kosor_moshakhasat", "p_Ev_Etelaate_Mahane", _
                "p_M_Mohasebe_Hogog", "p_M_Mohasebe_HoGOg_Mohasebe", "p_As_Pardakht_Hogog"}
            Try
                Dim cmd As New SqlCommand("delete from " & table & " where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@code_a", code_a)
                cmd.Parameters.AddWithValue("@code_sh", code_sh)
                cmd.Parameters.AddWithValue("@code_b", code_b)
                cmd.Parameters.AddWithValue("@code_da", code_da)
                cmd.Parameters.AddWithValue("@code_dy", code_dy)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        Next
    End Sub
End Class
