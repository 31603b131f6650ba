' Makes this file's string comparisons case-insensitive and declares a form class whose body is
' empty.
Option Compare Text
Imports System.Data.OleDb
Imports Fensaro_main.Provider
Imports Fensaro_main.StrDic
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports calriro.fensaroTexbox
Public Class Form_Show_Amare_SheSh_Mahe

End Class
