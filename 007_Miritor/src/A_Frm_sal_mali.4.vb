' Inserts twelve month rows into p_tagvim_datagrid for one salmali value and one code_estekhdam
' value. Each of the two routines builds all twelve INSERT statements into a single string and
' sends it in one call to objDbfunctions.funNonQry. They share the form-level saat text and the
' five set_data codes, which are read at call time, so these must be set before either routine
' runs. The two routines differ only in the last numeric value of each row. A database failure is
' reported through Pmsgbox and is not passed back to the caller.
#Region "Imports"

Imports System.Data.SqlClient
Imports System.Math
Imports System.IO.File
Imports Microsoft.Office.Interop

#End Region
Partial Public Class A_Frm_sal_mali
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds one INSERT per month, with mah running 1 to 12, and runs them together as one batch.
    ''' rooz is 31 for months 1 to 6, 30 for months 7 to 11 and 29 for month 12, which totals 6×31 +
    ''' 5×30 + 29 = 365. The last number in each row follows the list 10, 5, 7, 6, 5, 8, 4, 7, 6, 4,
    ''' 5, 5 by month. Each call adds twelve new rows, and nothing here checks for existing rows
    ''' with the same code_dore and code_estekhdam.
    ''' </summary>
    Private Sub entegale_tagvim97(ByVal code_dore As String, ByVal code_estekhdam As String)

        ' Every statement is appended with three leading spaces, so consecutive INSERTs stay
        ' separated by whitespace in the single batch string.
        Dim ss As String = ""
        ' code_dore and code_estekhdam are concatenated without quotes, so they must hold numeric
        ' text. The set_data codes go inside N'...' as Unicode literals. The values are matched to
        ' the fourteen columns by position. The twelve explicit values, plus whatever saat holds,
        ' must add up to fourteen, so saat has to supply exactly two comma-led values after rooz.
        ' The trailing 1, 0 and month number then fall into sabt, flag and tatilat.
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 1, 31 " & saat & ", 1, 0, 10, N'" & set_data.code_a & _
    "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 2, 31 " & saat & ", 1, 0, 5, N'" & set_data.code_a & _
    "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 3, 31 " & saat & ", 1, 0, 7, N'" & set_data.code_a & _
       "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 4, 31 " & saat & ", 1, 0, 6, N'" & set_data.code_a & _
    "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 5, 31 " & saat & ", 1, 0, 5, N'" & set_data.code_a & _
       "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 6, 31 " & saat & ", 1, 0, 8, N'" & set_data.code_a & _
       "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ' From month 7 the day value drops from 31 to 30. The rest of the statement is identical
        ' to the earlier months apart from mah and the last number.
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 7, 30 " & saat & ", 1, 0, 4, N'" & set_data.code_a & _
       "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 8, 30 " & saat & ", 1, 0, 7, N'" & set_data.code_a & _
       "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 9, 30 " & saat & ", 1, 0, 6, N'" & set_data.code_a & _
        "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 10, 30 " & saat & ", 1, 0, 4, N'" & set_data.code_a & _
        "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 11, 30 " & saat & ", 1, 0, 5, N'" & set_data.code_a & _
        "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ' Month 12 is the only row with 29 in the rooz position.
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 12, 29 " & saat & ", 1, 0, 5, N'" & set_data.code_a & _
        "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"

        Try
            ' funNonQry signals failure with a False return instead of an exception, so the code
            ' converts it into one carrying objDbfunctions.strerr. This lets a single Catch handle
            ' both database errors and exceptions raised by the call itself.
            If Not objDbfunctions.funNonQry(ss) Then Throw New Exception(objDbfunctions.strerr)
        Catch ex As Exception
            ' The error is shown to the user in a right-aligned box and then swallowed. Because
            ' the routine is a Sub with no return value, callers continue as if the insert had
            ' succeeded.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try

    End Sub

    ''' <summary>
    ''' Same structure and batch as entegale_tagvim97, writing the same mah, rooz, saat, sabt and
    ''' flag values. Only the last number per month changes, following 12, 4, 8, 4, 6, 7, 5, 7, 5,
    ''' 4, 6, 6. Its total is 74, compared with 72 for entegale_tagvim97.
    ''' </summary>
    Private Sub entegale_tagvim98(ByVal code_dore As String, ByVal code_estekhdam As String)

        Dim ss As String = ""
        ' Month 1 carries 12 here versus 10 in entegale_tagvim97. The column list and the
        ' positional rules about saat and unquoted numeric codes are unchanged.
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 1, 31 " & saat & ", 1, 0, 12, N'" & set_data.code_a & _
    "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 2, 31 " & saat & ", 1, 0, 4, N'" & set_data.code_a & _
    "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 3, 31 " & saat & ", 1, 0, 8, N'" & set_data.code_a & _
       "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 4, 31 " & saat & ", 1, 0, 4, N'" & set_data.code_a & _
    "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 5, 31 " & saat & ", 1, 0, 6, N'" & set_data.code_a & _
       "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 6, 31 " & saat & ", 1, 0, 7, N'" & set_data.code_a & _
       "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ' Month 7 again switches rooz to 30. Its last value is 5 here instead of 4.
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 7, 30 " & saat & ", 1, 0, 5, N'" & set_data.code_a & _
       "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 8, 30 " & saat & ", 1, 0, 7, N'" & set_data.code_a & _
       "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 9, 30 " & saat & ", 1, 0, 5, N'" & set_data.code_a & _
        "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 10, 30 " & saat & ", 1, 0, 4, N'" & set_data.code_a & _
        "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 11, 30 " & saat & ", 1, 0, 6, N'" & set_data.code_a & _
        "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        ' The final row keeps rooz at 29 and uses 6 as its last value. After this line the batch
        ' holds twelve INSERT statements.
        ss = ss + "   INSERT [dbo].[p_tagvim_datagrid] ([salmali], [code_estekhdam], [mah], [rooz], [saat], [dagige], [sabt], [flag], [tatilat], [code_a], [code_sh], [code_b], [code_da], [code_dy]) VALUES (" & _
    code_dore & _
    ", " & code_estekhdam & ", 12, 29 " & saat & ", 1, 0, 6, N'" & set_data.code_a & _
        "', N'" & set_data.code_sh & "', N'" & set_data.code_b & "', N'" & set_data.code_da & "', N'" & set_data.code_dy & "')"
        Try

            ' The whole twelve-statement string is sent as one command. Whether the
            ' already-executed statements stay when a later one fails depends on funNonQry and the
            ' connection settings, not on this routine.
            If Not objDbfunctions.funNonQry(ss) Then Throw New Exception(objDbfunctions.strerr)

        Catch ex As Exception
            ' Failure handling matches entegale_tagvim97: the message from strerr or the raised
            ' exception is displayed, and control returns normally to the caller.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try

    End Sub


End Class
