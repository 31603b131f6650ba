' Two handlers of the main form that work against the open connection in set_data.con and the
' objDbfunctions helper. The first is a one-pass maintenance routine. It reads every sal_mali row
' whose shoro starts with 1396. For each such row it deletes, inserts and updates fixed
' tafsili_hasab2 rows keyed by code_g/code_k/code_m/code_t/code_t2, together with that row's code,
' code_da and code_dy. The second copies the current connection, user, company and settings into
' the calriro assembly's shared state, then shows its Form_Main_mali_a1 modally while this form is
' hidden.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports calriro.ClsFunction
Imports Fensaro.ClsFunction
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each matching fiscal-year row the work runs in a fixed order: three deletes, six
    ''' parameterized inserts, then one update. The inserts for (7,1,4,2,1) and (7,1,4,4,3) recreate
    ''' rows that the deletes just removed, so a rerun leaves one fresh copy of each. The rows for
    ''' (6,1,3,1,8), (7,1,3,4,5), (7,1,4,2,2) and (7,1,2,4,99) are not deleted first, so each run
    ''' inserts them again unless the insert throws. (7,1,2,4,5) is only deleted.
    ''' </summary>
    Private Sub آپدیتکددهیاری96ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles آپدیتکددهیاری96ToolStripMenuItem.Click
        Dim dtiz As New DataTable
        ' The filter is on the first four characters of shoro, so any value beginning "1396"
        ' matches, such as "1396/01/01" or "1396/07/01". Item(0) in the loop below is the code
        ' column selected first.
        dtiz = objDbfunctions.FunQry("select code,code_a,code_sh,code_b,code_da,code_dy from sal_mali where   SUBSTRING(shoro, 1, 4) ='1396' ", ClsFunction.DataType.DataTable)
        ' Runs once, before the loop, even when dtiz is empty. It changes tafsili_hasab, not
        ' tafsili_hasab2, for rows under 7/3/2/4 whose salmali is the code of a sal_mali row with
        ' the same code_dy and a shoro of exactly '1396/01/01'. That is a narrower test than the
        ' SUBSTRING filter above.
        objDbfunctions.FunQry("update  tafsili_hasab set code_h='32040',code_boje='32040'  where  code_g=7 and code_k=3 and code_m=2 and code_t=4 and  salmali in (SELECT        code FROM            sal_mali WHERE        (shoro = '1396/01/01')  and tafsili_hasab.code_dy=code_dy) ", ClsFunction.DataType.DataTable)
        ' When no year matches, only the update above and the final message take effect.
        If dtiz.Rows.Count > 0 Then
            Dim i As Integer = 0
            For i = 0 To dtiz.Rows.Count - 1
                ' Each delete narrows to the current year's code_dy and code_da, spliced in
                ' unquoted as numbers, and to salmali compared with the quoted text of Item(0).
                objDbfunctions.FunQry("delete from  tafsili_hasab2 where code_dy=" & System.Convert.ToString(Trim(dtiz.Rows(i).Item("code_dy").ToString())) & " and code_da=" & System.Convert.ToString(Trim(dtiz.Rows(i).Item("code_da").ToString())) & " and  salmali='" & dtiz.Rows(i).Item(0).ToString() & "' and code_g=7 and code_k=1 and code_m=2  and code_t=4  and code_t2=5 ", ClsFunction.DataType.DataTable)


                ' The key (7,1,4,2,1) is inserted again by cmd3 below, so after this delete only
                ' the new row with code_h 41702 remains.
                objDbfunctions.FunQry("delete from  tafsili_hasab2 where code_dy=" & System.Convert.ToString(Trim(dtiz.Rows(i).Item("code_dy").ToString())) & " and code_da=" & System.Convert.ToString(Trim(dtiz.Rows(i).Item("code_da").ToString())) & " and  salmali='" & dtiz.Rows(i).Item(0).ToString() & "' and code_g=7 and code_k=1 and code_m=4  and code_t=2  and code_t2=1 ", ClsFunction.DataType.DataTable)


                ' (7,1,4,4,3) is likewise recreated by cmd4, with code_h 41999.
                objDbfunctions.FunQry("delete from  tafsili_hasab2 where code_dy=" & System.Convert.ToString(Trim(dtiz.Rows(i).Item("code_dy").ToString())) & " and code_da=" & System.Convert.ToString(Trim(dtiz.Rows(i).Item("code_da").ToString())) & " and  salmali='" & dtiz.Rows(i).Item(0).ToString() & "' and code_g=7 and code_k=1 and code_m=4  and code_t=4  and code_t2=3 ", ClsFunction.DataType.DataTable)

                ' Every insert uses set_data.con as it stands and never opens it. If that
                ' connection is closed, ExecuteNonQuery throws, the empty catch swallows it, and
                ' no row is written.
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = set_data.con
                cmd.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                ' salmali is bound as Val of Item(0), which is a Double: "12" becomes 12.0. The
                ' deletes and the final update instead compare salmali with the string '12',
                ' leaving the conversion to SQL Server.
                cmd.Parameters.AddWithValue("@salmali", Val(dtiz.Rows(i).Item(0).ToString()))
                cmd.Parameters.AddWithValue("@code_g", 6)
                cmd.Parameters.AddWithValue("@code_k", 1)
                cmd.Parameters.AddWithValue("@code_m", 3)
                cmd.Parameters.AddWithValue("@code_t", 1)
                cmd.Parameters.AddWithValue("@code_t2", 8)
                cmd.Parameters.AddWithValue("@name_t2", "سـايـر موارد")
                cmd.Parameters.AddWithValue("@sharh", "")


                cmd.Parameters.AddWithValue("@g_fahal", 0)
                ' In each of the six inserts, code_h and code_boje get the same value; here it is
                ' 3199.
                cmd.Parameters.AddWithValue("@code_h", "3199")
                cmd.Parameters.AddWithValue("@m_h", 0)
                cmd.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmd.Parameters.AddWithValue("@code_a", Trim(dtiz.Rows(i).Item("code_a").ToString()))
                cmd.Parameters.AddWithValue("@code_sh", Trim(dtiz.Rows(i).Item("code_sh").ToString()))
                cmd.Parameters.AddWithValue("@code_b", Trim(dtiz.Rows(i).Item("code_b").ToString()))
                cmd.Parameters.AddWithValue("@code_da", Trim(dtiz.Rows(i).Item("code_da").ToString()))
                cmd.Parameters.AddWithValue("@code_dy", Trim(dtiz.Rows(i).Item("code_dy").ToString()))
                cmd.Parameters.AddWithValue("@noe_vabaste", 0)
                cmd.Parameters.AddWithValue("@code_boje", "3199")
                ' Every inserted row gets set_data.date_roze as DateSabt.
                cmd.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                ' Any exception from the insert is caught and discarded. The loop goes on to the
                ' next insert, and the closing message still says Ok.
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception

                End Try


                Dim cmd1 As New SqlClient.SqlCommand
                cmd1.Connection = set_data.con
                cmd1.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                ' Same column list and per-year values as cmd. Only the key, name_t2 and
                ' code_h/code_boje differ; here the key is 7/1/3/4/5 with 31399.
                cmd1.Parameters.AddWithValue("@salmali", Val(dtiz.Rows(i).Item(0).ToString()))
                cmd1.Parameters.AddWithValue("@code_g", 7)
                cmd1.Parameters.AddWithValue("@code_k", 1)
                cmd1.Parameters.AddWithValue("@code_m", 3)
                cmd1.Parameters.AddWithValue("@code_t", 4)
                cmd1.Parameters.AddWithValue("@code_t2", 5)
                cmd1.Parameters.AddWithValue("@name_t2", "سـايـر")
                cmd1.Parameters.AddWithValue("@sharh", "")


                cmd1.Parameters.AddWithValue("@g_fahal", 0)
                cmd1.Parameters.AddWithValue("@code_h", "31399")
                cmd1.Parameters.AddWithValue("@m_h", 0)
                cmd1.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmd1.Parameters.AddWithValue("@code_a", Trim(dtiz.Rows(i).Item("code_a").ToString()))
                cmd1.Parameters.AddWithValue("@code_sh", Trim(dtiz.Rows(i).Item("code_sh").ToString()))
                cmd1.Parameters.AddWithValue("@code_b", Trim(dtiz.Rows(i).Item("code_b").ToString()))
                cmd1.Parameters.AddWithValue("@code_da", Trim(dtiz.Rows(i).Item("code_da").ToString()))
                cmd1.Parameters.AddWithValue("@code_dy", Trim(dtiz.Rows(i).Item("code_dy").ToString()))
                cmd1.Parameters.AddWithValue("@noe_vabaste", 0)
                cmd1.Parameters.AddWithValue("@code_boje", "31399")
                cmd1.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception

                End Try


                Dim cmd2 As New SqlClient.SqlCommand
                cmd2.Connection = set_data.con
                cmd2.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                ' cmd2 writes (7,1,4,2,2) with 41703, the same key and value that the update after
                ' the inserts enforces.
                cmd2.Parameters.AddWithValue("@salmali", Val(dtiz.Rows(i).Item(0).ToString()))
                cmd2.Parameters.AddWithValue("@code_g", 7)
                cmd2.Parameters.AddWithValue("@code_k", 1)
                cmd2.Parameters.AddWithValue("@code_m", 4)
                cmd2.Parameters.AddWithValue("@code_t", 2)
                cmd2.Parameters.AddWithValue("@code_t2", 2)
                cmd2.Parameters.AddWithValue("@name_t2", "سـايـر موارد")
                cmd2.Parameters.AddWithValue("@sharh", "")


                cmd2.Parameters.AddWithValue("@g_fahal", 0)
                cmd2.Parameters.AddWithValue("@code_h", "41703")
                cmd2.Parameters.AddWithValue("@m_h", 0)
                cmd2.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmd2.Parameters.AddWithValue("@code_a", Trim(dtiz.Rows(i).Item("code_a").ToString()))
                cmd2.Parameters.AddWithValue("@code_sh", Trim(dtiz.Rows(i).Item("code_sh").ToString()))
                cmd2.Parameters.AddWithValue("@code_b", Trim(dtiz.Rows(i).Item("code_b").ToString()))
                cmd2.Parameters.AddWithValue("@code_da", Trim(dtiz.Rows(i).Item("code_da").ToString()))
                cmd2.Parameters.AddWithValue("@code_dy", Trim(dtiz.Rows(i).Item("code_dy").ToString()))
                cmd2.Parameters.AddWithValue("@noe_vabaste", 0)
                cmd2.Parameters.AddWithValue("@code_boje", "41703")
                cmd2.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                Try
                    cmd2.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                Dim cmd3 As New SqlClient.SqlCommand
                cmd3.Connection = set_data.con
                cmd3.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                ' cmd3 recreates (7,1,4,2,1), removed by the second delete, with 41702.
                cmd3.Parameters.AddWithValue("@salmali", Val(dtiz.Rows(i).Item(0).ToString()))
                cmd3.Parameters.AddWithValue("@code_g", 7)
                cmd3.Parameters.AddWithValue("@code_k", 1)
                cmd3.Parameters.AddWithValue("@code_m", 4)
                cmd3.Parameters.AddWithValue("@code_t", 2)
                cmd3.Parameters.AddWithValue("@code_t2", 1)
                cmd3.Parameters.AddWithValue("@name_t2", "كمكها واعانات به مستمندان")
                cmd3.Parameters.AddWithValue("@sharh", "")


                cmd3.Parameters.AddWithValue("@g_fahal", 0)
                cmd3.Parameters.AddWithValue("@code_h", "41702")
                cmd3.Parameters.AddWithValue("@m_h", 0)
                cmd3.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmd3.Parameters.AddWithValue("@code_a", Trim(dtiz.Rows(i).Item("code_a").ToString()))
                cmd3.Parameters.AddWithValue("@code_sh", Trim(dtiz.Rows(i).Item("code_sh").ToString()))
                cmd3.Parameters.AddWithValue("@code_b", Trim(dtiz.Rows(i).Item("code_b").ToString()))
                cmd3.Parameters.AddWithValue("@code_da", Trim(dtiz.Rows(i).Item("code_da").ToString()))
                cmd3.Parameters.AddWithValue("@code_dy", Trim(dtiz.Rows(i).Item("code_dy").ToString()))
                cmd3.Parameters.AddWithValue("@noe_vabaste", 0)
                cmd3.Parameters.AddWithValue("@code_boje", "41702")
                cmd3.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                Dim cmd4 As New SqlClient.SqlCommand
                cmd4.Connection = set_data.con
                cmd4.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                ' cmd4 recreates (7,1,4,4,3), removed by the third delete, with 41999.
                cmd4.Parameters.AddWithValue("@salmali", Val(dtiz.Rows(i).Item(0).ToString()))
                cmd4.Parameters.AddWithValue("@code_g", 7)
                cmd4.Parameters.AddWithValue("@code_k", 1)
                cmd4.Parameters.AddWithValue("@code_m", 4)
                cmd4.Parameters.AddWithValue("@code_t", 4)
                cmd4.Parameters.AddWithValue("@code_t2", 3)
                cmd4.Parameters.AddWithValue("@name_t2", "سـايـر")
                cmd4.Parameters.AddWithValue("@sharh", "")


                cmd4.Parameters.AddWithValue("@g_fahal", 0)
                cmd4.Parameters.AddWithValue("@code_h", "41999")
                cmd4.Parameters.AddWithValue("@m_h", 0)
                cmd4.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmd4.Parameters.AddWithValue("@code_a", Trim(dtiz.Rows(i).Item("code_a").ToString()))
                cmd4.Parameters.AddWithValue("@code_sh", Trim(dtiz.Rows(i).Item("code_sh").ToString()))
                cmd4.Parameters.AddWithValue("@code_b", Trim(dtiz.Rows(i).Item("code_b").ToString()))
                cmd4.Parameters.AddWithValue("@code_da", Trim(dtiz.Rows(i).Item("code_da").ToString()))
                cmd4.Parameters.AddWithValue("@code_dy", Trim(dtiz.Rows(i).Item("code_dy").ToString()))
                cmd4.Parameters.AddWithValue("@noe_vabaste", 0)
                cmd4.Parameters.AddWithValue("@code_boje", "41999")
                cmd4.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                Try
                    cmd4.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                Dim cmd5 As New SqlClient.SqlCommand
                cmd5.Connection = set_data.con
                cmd5.CommandText = "insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,sharh,g_fahal,code_h,m_h,maheat_h,code_a,code_sh,code_b,code_da,code_dy,noe_vabaste,code_boje,DateSabt)values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@name_t2,@sharh,@g_fahal,@code_h,@m_h,@maheat_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@noe_vabaste,@code_boje,@DateSabt)"
                ' cmd5 adds (7,1,2,4,99) with 20699; its name_t2 is a row of dots.
                cmd5.Parameters.AddWithValue("@salmali", Val(dtiz.Rows(i).Item(0).ToString()))
                cmd5.Parameters.AddWithValue("@code_g", 7)
                cmd5.Parameters.AddWithValue("@code_k", 1)
                cmd5.Parameters.AddWithValue("@code_m", 2)
                cmd5.Parameters.AddWithValue("@code_t", 4)
                cmd5.Parameters.AddWithValue("@code_t2", 99)
                cmd5.Parameters.AddWithValue("@name_t2", "..........")
                cmd5.Parameters.AddWithValue("@sharh", "")

                cmd5.Parameters.AddWithValue("@g_fahal", 0)
                cmd5.Parameters.AddWithValue("@code_h", "20699")
                cmd5.Parameters.AddWithValue("@m_h", 0)
                cmd5.Parameters.AddWithValue("@maheat_h", "بدون ماهیت")
                cmd5.Parameters.AddWithValue("@code_a", Trim(dtiz.Rows(i).Item("code_a").ToString()))
                cmd5.Parameters.AddWithValue("@code_sh", Trim(dtiz.Rows(i).Item("code_sh").ToString()))
                cmd5.Parameters.AddWithValue("@code_b", Trim(dtiz.Rows(i).Item("code_b").ToString()))
                cmd5.Parameters.AddWithValue("@code_da", Trim(dtiz.Rows(i).Item("code_da").ToString()))
                cmd5.Parameters.AddWithValue("@code_dy", Trim(dtiz.Rows(i).Item("code_dy").ToString()))
                cmd5.Parameters.AddWithValue("@noe_vabaste", 0)
                cmd5.Parameters.AddWithValue("@code_boje", "20699")
                cmd5.Parameters.AddWithValue("@DateSabt", set_data.date_roze)

                Try
                    cmd5.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ' Sets code_h and code_boje to 41703 on every (7,1,4,2,2) row for this year's
                ' salmali, code_dy and code_da. A row that existed before this run also ends up
                ' with the value cmd2 uses, whether or not cmd2's insert succeeded.
                objDbfunctions.FunQry(" update tafsili_hasab2 set code_h='41703' ,code_boje='41703'  where code_dy=" & System.Convert.ToString(Trim(dtiz.Rows(i).Item("code_dy").ToString())) & " and code_da=" & System.Convert.ToString(Trim(dtiz.Rows(i).Item("code_da").ToString())) & " and  salmali='" & dtiz.Rows(i).Item(0).ToString() & "' and code_g=7 and code_k=1 and code_m=4  and code_t=2  and code_t2=2 ", ClsFunction.DataType.DataTable)


            Next

        End If
        ' Shown unconditionally, whether or not any year matched or any insert failed.
        MessageBox.Show("Ok")
    End Sub

    ''' <summary>
    ''' Opens the financial accounting module as a modal window for the selected company and the
    ''' signed-in user. Every setting the module reads from calriro shared state is copied
    ''' before ShowDialog.
    ''' </summary>
    Private Sub ButtonX6_Click(sender As Object, e As EventArgs) Handles ButtonX6.Click

        ' One Try covers every step, including the modal window itself. An exception anywhere ends
        ' in the catch at the bottom.
        Try
            ' If calriro.exe is not in the buffer folder, or NoeMali is not 5, the method
            ' returns with no message. Only a missing company is reported.
            If (File.Exists(Frm_vorod.buffer + "\calriro.exe") = False) Then
                Exit Sub

            End If
            If (set_narmafzar.NoeMali <> 5) Then
                Exit Sub
            End If

            ' An id_shercat of 0 counts as no company selected.
            If (id_shercat = 0) Then
                Pmsgbox.ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub

            End If

            Dim dt As New DataTable
            ' The lookup goes through FunQry_Sys rather than FunQry. The database_name it returns
            ' is copied to calriro.set_data.DatabaseName further down.
            dt = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)

            If (dt.Rows.Count < 1) Then
                Pmsgbox.ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If

            calriro.set_data.conmalistring = set_data.con.ConnectionString
            ' dt_show is called before cc1 and N1 are read. The font name and size therefore come
            ' from whatever it leaves in those controls.
            Frm_tanzimat.dt_show()
            calriro.set_narmafzar.NoeMali = set_narmafzar.NoeMali
            calriro.rep_set.NameFont = Frm_tanzimat.cc1.Text.Trim
            ' Val followed by CInt: "12.5" becomes 12.5, which CInt rounds to the even 12. Empty
            ' or non-numeric text becomes 0.
            calriro.rep_set.SizeFont = CInt(Val(Frm_tanzimat.N1.Text.Trim))
            calriro.set_narmafzar.system_daryaft = set_narmafzar.system_daryaft
            calriro.set_narmafzar.system_daramad = set_narmafzar.system_daramad
            calriro.set_narmafzar.SystemB = set_narmafzar.SystemB
            ' Each click creates a new instance and keeps it in the frm_mali_shafrdari field. It
            ' is disposed once ShowDialog returns.
            frm_mali_shafrdari = New calriro.Form_Main_mali_a1
            ' The connection string is passed twice: in calriro.set_data.conmalistring above and
            ' here in the form's Tag.
            frm_mali_shafrdari.Tag = set_data.con.ConnectionString
            calriro.set_data.user_pas = user_pas
            calriro.set_data.user_name = user_name
            calriro.set_data.user_name_sys = user_name_sys
            calriro.set_data.sting1 = Frm_vorod.sting1
            calriro.set_data.id_shercat = id_shercat
            calriro.set_data.buffer = Frm_vorod.buffer
            calriro.set_data.DatabaseName = Trim(dt.Rows(0).Item(0).ToString)
            calriro.set_data.name_karbar = "کاربر : " & Trim(Frm_vorod.t2.Text)
            ' The company name comes from the status label and is stored both in this program's
            ' set_data and in calriro's.
            set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
            calriro.set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
            ' Val returns 0 when t1 does not start with a number.
            calriro.set_data.code = Val(Frm_vorod.t1.Text)
            ' The text in t3 is trimmed and encrypted with one of two keys before it is handed
            ' over; SystemB decides which key.
            If Not set_narmafzar.SystemB Then
                calriro.set_data.ramz = Encryptor.EncryptText(Trim(Frm_vorod.t3.Text), "<ENCRYPTION_KEY_1>")
            Else
                calriro.set_data.ramz = Encryptor.EncryptText(Trim(Frm_vorod.t3.Text), "<ENCRYPTION_KEY_2>")
            End If

            calriro.set_data.demo = set_data.demo

            calriro.set_data.takkarbar = set_data.takkarbar
            ' The main form stays hidden only while the modal dialog is open. Execution resumes on
            ' the following lines after the dialog closes.
            Me.Visible = False
            frm_mali_shafrdari.ShowDialog()
            frm_mali_shafrdari.Dispose()
            Me.Visible = True


        Catch ex As Exception
            ' Restores visibility when any step throws, because the form may already have been
            ' hidden. The exception text is then shown.
            Me.Visible = True
            MessageBox.Show(ex.Message)

        End Try

    End Sub


End Class
