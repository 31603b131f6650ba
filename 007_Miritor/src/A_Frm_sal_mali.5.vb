' Two private routines on the A_Frm_sal_mali form each write twelve monthly rows into the
' p_tagvim_datagrid table for one period code and one employment code. Each routine builds a
' single text batch of twelve INSERT statements, one per month number 1 to 12, and sends it in one
' call to objDbfunctions.funNonQry. The two routines differ only in the per-month numbers they
' embed. Besides their two arguments they read the form-level values saat, code_a, code_sh,
' code_b, code_da and code_dy, so those must be set before either routine runs. A failed execution
' reaches the caller as an exception carrying objDbfunctions.strerr.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Partial Public Class A_Frm_sal_mali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes code_dore and code_estekhdam as text and splices them unquoted into every VALUES list,
    ''' so each must already be valid SQL literal text such as a number; whatever the caller passes
    ''' reaches the statement unchanged.
    ''' </summary>
    Private Sub entegale_tagvim99(ByVal code_dore As String, ByVal code_estekhdam As String)

        ' The batch starts empty and grows by one INSERT per month; each piece begins with spaces,
        ' so the statements stay separated when concatenated without semicolons, which SQL Server
        ' accepts within one batch.
        Dim Query As String = ""
        ' Each row has the same shape: code_dore, code_estekhdam, the month number, then 31, 30 or
        ' 29 followed directly by the saat text, then the fixed 1 and 0, a month-specific number,
        ' and the five code_* fields wrapped as N'...' Unicode literals. For month 1 here the
        ' month-specific number is 11.
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 1, 31 " & saat & ", 1, 0, 11, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 2, 31 " & saat & ", 1, 0, 5, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 3, 31 " & saat & ", 1, 0, 10, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 4, 31 " & saat & ", 1, 0, 4, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 5, 31 " & saat & ", 1, 0, 6, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 6, 31 " & saat & ", 1, 0, 5, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        ' From month 7 the value after the month number drops from 31 to 30; months 7 to 11 all
        ' use 30.
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 7, 30 " & saat & ", 1, 0, 7, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 8, 30 " & saat & ", 1, 0, 6, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 9, 30 " & saat & ", 1, 0, 4, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 10, 30 " & saat & ", 1, 0, 5, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 11, 30 " & saat & ", 1, 0, 5, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        ' Month 12 alone uses 29, completing the pattern of six 31s, five 30s and one 29.
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 12, 29 " & saat & ", 1, 0, 7, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Try
            ' All twelve inserts go to the database in one funNonQry call; a False result is
            ' turned into an exception whose message is objDbfunctions.strerr, so callers get the
            ' failure text instead of a Boolean.
            If Not objDbfunctions.funNonQry(Query) Then Throw New Exception(objDbfunctions.strerr)

        Catch ex As Exception
            ' Bare Throw rethrows the same exception with its original stack trace, so the caller
            ' receives both the converted database failure and any exception raised inside
            ' funNonQry.
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Builds the same twelve-row batch as entegale_tagvim99, with identical columns, day values,
    ''' saat and code_* fields; only the month-specific number in each row differs, so both routines
    ''' must be changed together when the row shape changes.
    ''' </summary>
    Private Sub entegale_tagvim1400(ByVal code_dore As String, ByVal code_estekhdam As String)
        Dim Query As String = ""
        ' Month 1 here carries 10 where entegale_tagvim99 carries 11; compare the two lists row by
        ' row before editing either.
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 1, 31 " & saat & ", 1, 0, 10, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 2, 31 " & saat & ", 1, 0, 7, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 3, 31 " & saat & ", 1, 0, 6, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 4, 31 " & saat & ", 1, 0, 5, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 5, 31 " & saat & ", 1, 0, 8, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 6, 31 " & saat & ", 1, 0, 4, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        ' Months 5 and 7 both carry 8 here, and months 9 and 10 both carry 4; repeated values
        ' across months occur in both routines.
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 7, 30 " & saat & ", 1, 0, 8, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 8, 30 " & saat & ", 1, 0, 5, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 9, 30 " & saat & ", 1, 0, 4, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 10, 30 " & saat & ", 1, 0, 4, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 11, 30 " & saat & ", 1, 0, 6, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        ' Month 12 uses 29 and 7, and month 9 uses 4, exactly as in entegale_tagvim99; these are
        ' the only rows where the two routines' month-specific numbers agree.
        Query = Query & "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & code_dore & ", " & code_estekhdam & ", 12, 29 " & saat & ", 1, 0, 7, N'" & code_a & "', N'" & code_sh & "', N'" & code_b & "', N'" & code_da & "', N'" & code_dy & "')"
        Try
            ' Same error path as above: nothing is reported on success, and on failure the
            ' exception message is whatever strerr holds after the call.
            If Not objDbfunctions.funNonQry(Query) Then Throw New Exception(objDbfunctions.strerr)

        Catch ex As Exception
            ' The Try/Catch adds no handling of its own; replacing this rethrow with nothing would
            ' let a failed insert pass silently back to the caller.
            Throw
        End Try

    End Sub
End Class
