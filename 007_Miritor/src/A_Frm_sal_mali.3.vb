' Writes a fixed twelve-month calendar for one period and one employment code into the
' p_tagvim_datagrid table as a single batch of SQL INSERT statements. Each of the two procedures
' builds the whole batch as one string and then runs it through objDbfunctions.funNonQry. Both
' draw on the form-level saat text and on the five codes held in set_data, so both must be set
' before either procedure is called. The two procedures write the same months and day counts and
' differ only in the last per-month number.
Imports calriro.SPCS_AR
Imports calriro.SPCS_AP
Imports calriro.srv_AC
Imports calriro.FRM_AR
Imports Fensaro.common

Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class A_Frm_sal_mali
    Inherits Form

    ''' <summary>
    ''' Text spliced into every INSERT right after the day count, with only a space between them.
    ''' The column list names 14 columns, while the literals around this text supply 12 values. A
    ''' statement therefore matches its columns only when this text brings its own leading comma and
    ''' the values for saat and dagige.
    ''' </summary>
    Dim saat As String
#Region "Method"


#Region "tagvim1"
    ''' <summary>
    ''' Inserts twelve rows, months 1 to 12, for the given period and employment code. It returns
    ''' nothing and signals failure only by throwing.
    ''' </summary>
    Private Sub entegale_tagvim95(ByVal code_dore As String, ByVal code_estekhdam As String)


        ' Starts empty and grows by one INSERT per month. The three leading spaces on each piece
        ' keep consecutive statements apart in the single batch.
        Dim strsql As String = ""

        ' code_dore and code_estekhdam are concatenated without quotes, so they must already be
        ' numeric text for the statement to parse. The five set_data codes are wrapped as N'…'
        ' Unicode literals. After saat's values come sabt = 1, flag = 0 and a per-month tatilat
        ' value, here 9.
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 1, 31 " + saat + ", 1, 0, 9, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 2, 31 " + saat + ", 1, 0, 7, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 3, 31 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 4, 31 " + saat + ", 1, 0, 7, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 5, 31 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 6, 31 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        ' From month 7 the day count drops from 31 to 30. Months 1 to 6 carry 31 days each.
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 7, 30 " + saat + ", 1, 0, 7, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 8, 30 " + saat + ", 1, 0, 5, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 9, 30 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        ' The last number differs from month to month. It is written as a literal for each row and
        ' is not computed from the month or day count.
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 10, 30 " + saat + ", 1, 0, 4, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 11, 30 " + saat + ", 1, 0, 5, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        ' Month 12 gets 29 days, so the twelve rows total 6 × 31 + 5 × 30 + 29 = 365 days. The
        ' tatilat values of this procedure sum to 74.
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 12, 29 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"

        ' Sends the whole batch in one call, so nothing is written until every month's statement
        ' has been built.
        Try
            ' funNonQry reports failure through its return value rather than by throwing. Its
            ' strerr text is turned into an exception so the caller sees the database message.
            If Not objDbfunctions.funNonQry(strsql) Then Throw New Exception(objDbfunctions.strerr)

        Catch ex As Exception
            ' Rethrows with the original stack. Both the exception built above and any exception
            ' raised inside funNonQry reach the caller unchanged.
            Throw
        End Try

    End Sub
#End Region

#Region "tagvim2"

    ''' <summary>
    ''' Same twelve rows and day counts as entegale_tagvim95, but with a different last value for
    ''' each month.
    ''' </summary>
    Private Sub entegale_tagvim96(ByVal code_dore As String, ByVal code_estekhdam As String)

        ' Built the same way as in entegale_tagvim95: one INSERT per month is appended, and the
        ' batch runs once at the end.
        Dim strsql As String = ""

        ' Month 1 carries 10 as its last value here, where entegale_tagvim95 uses 9. The other
        ' columns follow the same layout.
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 1, 31 " + saat + ", 1, 0, 10, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 2, 31 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 3, 31 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        ' Month 4 takes 8 and month 5 takes 4. These differ from the 7 and 6 that
        ' entegale_tagvim95 writes for the same months.
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 4, 31 " + saat + ", 1, 0, 8, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 5, 31 " + saat + ", 1, 0, 4, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 6, 31 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        ' Month 7 begins the run of 30-day months, exactly as in the other procedure.
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 7, 30 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 8, 30 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 9, 30 " + saat + ", 1, 0, 5, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 10, 30 " + saat + ", 1, 0, 5, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 11, 30 " + saat + ", 1, 0, 5, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        ' Month 12 again gets 29 days, for 365 in total. The tatilat values here sum to 73, one
        ' less than in entegale_tagvim95.
        strsql += "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 12, 29 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        ' The statement string is complete here. Its twelve INSERTs run in month order within the
        ' one batch.
        Try
            ' A False result becomes an exception carrying objDbfunctions.strerr, so a failed
            ' write never passes silently.
            If Not objDbfunctions.funNonQry(strsql) Then Throw New Exception(objDbfunctions.strerr)

        Catch ex As Exception
            ' Passes every failure on to the caller. A caller looping over several employment
            ' codes stops at the first one whose batch fails.
            Throw
        End Try

    End Sub

#End Region


#End Region

End Class
