Imports System.Data.SqlClient
Imports Fensaro

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the start leaves once the licence check has passed: the connections set_data holds, to the
''' SQL Server stand-in (127.0.0.1) with the system database Fensaro_Sys and the company database
''' FensaroCompany.
''' </summary>
Module SignedIn
    Sub Connect()
        Dim login As String = "user id=fensaro; password="
        If set_data.con_Sys.State <> ConnectionState.Open Then
            set_data.con_Sys.ConnectionString = "server=127.0.0.1; database=Fensaro_Sys; " & login
            set_data.con_Sys.Open()
        End If
        If set_data.con.State <> ConnectionState.Open Then
            set_data.con.ConnectionString = "server=127.0.0.1; database=FensaroCompany; " & login
            set_data.con.Open()
        End If
        ' The start's upgrade (Frm_vorod.Lode) adds this column to the system database.
        Try
            objDbfunctions.FunQry_Sys("ALTER TABLE [dbo].[shercat] ADD [pishfarz] [bit]  NOT NULL CONSTRAINT [DF_shercat_pishfarz] DEFAULT ((0))", ClsFunction.DataType.DataTable)
        Catch ex As Exception
        End Try
    End Sub
End Module
