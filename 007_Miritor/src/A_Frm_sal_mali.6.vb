' Seeds a yearly table for one employee: each of the two routines writes twelve rows into
' p_tagvim_datagrid, one per month, keyed by the period code and employment code passed in. Both
' build a single batch of INSERT statements as text, put the shared saat field and the five
' set_data codes into every row, and hand the whole batch to objDbfunctions.funNonQry in one call.
' The two routines differ only in their per-month tatilat numbers; month numbers, rooz values and
' the fixed sabt and flag values are the same. Neither reads nor removes existing rows, so the
' caller decides when to run them and which year's routine applies.
Imports System.Windows.Forms
Imports System.Data
Imports System.data.SqlClient
Imports System.Math
Imports Miritor.Class_payrol
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop
Imports Fensaro.modPublic
Imports Fensaro.ClsFunction
Partial Public Class A_Frm_sal_mali
    Inherits System.Windows.Forms.Form

#Region " Fields "
#End Region

#Region " Methods "

    ''' <summary>
    ''' Writes the twelve rows for the 1401 variant. code_dore goes into salmali and code_estekhdam
    ''' into code_estekhdam as bare, unquoted text, so both strings must already form valid SQL
    ''' values for the batch to parse.
    ''' </summary>
    Private Sub entegale_tagvim1401(ByVal code_dore As String, ByVal code_estekhdam As String)
        ' Each statement is appended to this one string, with leading spaces as separators, so the
        ' whole year reaches the server as one batch rather than twelve round trips.
        Dim sql As String = ""

        ' The rooz value is followed directly by saat with no comma between them, so saat must
        ' itself begin with a comma and carry both the saat and dagige values. Only then do the
        ' twelve literal values plus saat's two fill the fourteen listed columns. sabt is always 1
        ' and flag always 0 here. Apart from mah and rooz, tatilat is the only value that changes
        ' by month; for example, month 1 gets mah=1, rooz=31, tatilat=9.
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 1, 31 " + saat + ", 1, 0, 9, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 2, 31 " + saat + ", 1, 0, 8, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 3, 31 " + saat + ", 1, 0, 7, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 4, 31 " + saat + ", 1, 0, 7, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 5, 31 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 6, 31 " + saat + ", 1, 0, 5, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        ' From month 7 rooz drops to 30 and stays there through month 11. With six months of 31
        ' and one of 29, the twelve rooz values total 186 + 150 + 29 = 365.
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 7, 30 " + saat + ", 1, 0, 8, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 8, 30 " + saat + ", 1, 0, 4, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 9, 30 " + saat + ", 1, 0, 4, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 10, 30 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 11, 30 " + saat + ", 1, 0, 7, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        ' The last month gets rooz 29. In this routine the twelve tatilat values add up to 77
        ' (9+8+7+7+6+5+8+4+4+6+7+6).
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 12, 29 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"

        Try
            ' A False result from funNonQry becomes an exception carrying objDbfunctions.strerr,
            ' so callers only handle exceptions and never check a return value.
            If Not objDbfunctions.funNonQry(sql) Then Throw New Exception(objDbfunctions.strerr)
        Catch ex As Exception
            ' A bare Throw rethrows the caught exception with its original stack trace. Nothing is
            ' swallowed, and this method does not undo whatever funNonQry had already applied.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Same layout as the 1401 routine but with its own tatilat sequence. Month numbers, rooz
    ''' values, sabt and flag are identical, so only the ninth column differs between the two years'
    ''' rows.
    ''' </summary>
    Private Sub entegale_tagvim1402(ByVal code_dore As String, ByVal code_estekhdam As String)
        Dim sql As String = ""
        ' Month 1 here gets tatilat 10, against 9 in the 1401 routine. As there, saat must supply
        ' its own leading comma plus the saat and dagige values, or the column count no longer
        ' matches.
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 1, 31 " + saat + ", 1, 0, 10, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 2, 31 " + saat + ", 1, 0, 8, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 3, 31 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 4, 31 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 5, 31 " + saat + ", 1, 0, 5, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 6, 31 " + saat + ", 1, 0, 8, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        ' Month 7 differs most from the 1401 routine: tatilat is 6 here against 8 there, while
        ' rooz stays 30.
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 7, 30 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 8, 30 " + saat + ", 1, 0, 4, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 9, 30 " + saat + ", 1, 0, 5, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 10, 30 " + saat + ", 1, 0, 5, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 11, 30 " + saat + ", 1, 0, 7, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"
        ' Month 12 keeps rooz 29 and tatilat 6, matching the 1401 routine. The twelve tatilat
        ' values here total 76, one fewer than in 1401.
        sql = sql + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" + code_dore + ", " + code_estekhdam + ", 12, 29 " + saat + ", 1, 0, 6, N'" + set_data.code_a + "', N'" + set_data.code_sh + "', N'" + set_data.code_b + "', N'" + set_data.code_da + "', N'" + set_data.code_dy + "')"


        Try
            ' The whole batch goes out in one call, so a failure in any statement surfaces as a
            ' single exception with strerr. Which of the twelve rows were stored at that point
            ' depends on funNonQry.
            If Not objDbfunctions.funNonQry(sql) Then Throw New Exception(objDbfunctions.strerr)
        Catch ex As Exception
            ' The exception is rethrown unchanged, leaving any recovery or user message to the
            ' caller.
            Throw
        End Try
    End Sub

#End Region

End Class
