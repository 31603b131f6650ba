' Sets up the main accounting window when it opens. It captions, shows or hides menus, sidebar
' items and buttons according to the software mode flags (NoeMali, NoeVorod and the set_narmafzar
' system switches) and the user code. It also rewrites database views, stored procedures and
' column types so that their shape matches the current mode and financial year. Along the way it
' copies missing account-group rows from code_dy '0' to code_dy '1', resolves the server date and
' the current financial year into shared settings, and records the form's opening in FrmFlag.
' Nearly every step sits in a Try whose Catch is empty, so a failure silently ends the rest of its
' enclosing block.
Option Compare Text

Imports System.Data
Imports System.Data.SqlClient
Imports Chekad.set_data
Imports Chekad.set_narmafzar
Imports System.Drawing.Drawing2D
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.SuperGrid
Imports System.Runtime.InteropServices
Imports System.Data.SqlTypes

Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form


#Region "004"


    ''' <summary>
    ''' Every branch below keys on set_narmafzar.NoeMali: the value 3 gets the groups '6'/'7' layout
    ''' with its own NoeShahr and NameShahr texts, and other values get groups '7'/'8'. The handler
    ''' runs DDL (ALTER VIEW, ALTER PROCEDURE, ALTER TABLE) and inserts on every load. Views and
    ''' procedures live in the shared database, so each client that opens this form redefines them
    ''' for every other reader, and the last definition written wins.
    ''' </summary>
    Private Sub Form_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        گزارشدرآمدپایانهمودیانToolStripMenuItem1.Text = "ارسال درآمد به پایانه مودیان"
        SideBarPanelItem11.Text = "صورت های مالی"
        ' The caption set just above is replaced for NoeMali 3, so that mode shows the alternative
        ' sidebar title.
        If set_narmafzar.NoeMali = 3 Then SideBarPanelItem11.Text = "مازاد و کسری"


        ' Resets the Tag of the shared settings form before any of its members are called later in
        ' this handler.
        calriro.Form_Tanzimat1.Tag = 0

        ' The copy runs only when NoeMali is 1, SystemKh is on and code_dy already reads "1".
        ' code_dy is read here before the non-3 branch further down reassigns it, so its value
        ' comes from whatever set it before this form loaded.
        If set_narmafzar.NoeMali = 1 And Fensaro.set_narmafzar.SystemKh = True And set_data.code_dy = "1" Then
            Try
                Dim image1 As System.Drawing.Image
                ' If the picture file is missing or unreadable, the empty Catch leaves PictureBox2
                ' with whatever image it already had.
                image1 = New System.Drawing.Bitmap(buffer & "\picture\Kh.jpg")
                PictureBox2.Image = image1
            Catch ex As Exception
            End Try

            Dim SqlComm1 As String
            SqlComm1 = ""
            SqlComm1 &= " insert into zirgroh_vabaste"
            ' The constant code_dy is written as '1' followed by spaces to ten characters, the
            ' same width as the char(10) code_dy parameters of the procedures defined below. Every
            ' other column is copied unchanged from the code_dy '0' source row.
            SqlComm1 &= " SELECT       salmali, code_m, name_m, sharh, gofl, code_a, code_sh, code_b, code_da,'1         ' as  code_dy, code_groh, DateSabt, Ersal, code_boje, code_m1, code_m2, code_m3, sath, adamchapgovahi, sarfnazar"
            SqlComm1 &= " FROM            zirgroh_vabaste as a"
            ' The NOT IN subquery is correlated on salmali, code_groh, code_m and code_m1 to
            ' code_m3, so a source row is skipped once a code_dy '1' row with the same keys
            ' exists. For example, if year 5 group 3 account 12 is already under code_dy '1',
            ' rerunning the load inserts nothing for it, and repeated loads do not duplicate
            ' copied rows.
            SqlComm1 &= " where code_dy='0'  and  code_m not in(select code_m from zirgroh_vabaste where code_dy='1'  and   a.salmali=salmali and  a.code_groh=code_groh and a.code_m=code_m and a.code_m1=code_m1  and a.code_m2=code_m2  and a.code_m3=code_m3)  "
            ' Rows are copied only into financial years that already have a sal_mali row under
            ' code_dy '1'. Groups 8 and 28 are never copied.
            SqlComm1 &= " and salmali in (select code from sal_mali where code_dy='1') and code_groh<>8 and code_groh<>28"
            ' FunQry is called with the DataTable type even for INSERT and DDL statements; the
            ' returned table is ignored throughout this handler.
            objDbfunctions.FunQry(SqlComm1, ClsFunction.DataType.DataTable)


            SqlComm1 = " insert into goroh_hasab"
            SqlComm1 &= " SELECT      salmali, code_g, name_g, sharh, noe_h, code_h, code_a, code_sh, code_b, code_da, '1         ' as  code_dy, DateSabt, Ersal"
            SqlComm1 &= " FROM            goroh_hasab as a"
            ' Unlike the sub-group copy, existence is matched only on code_g within the same
            ' salmali. A group already present under code_dy '1' for that year blocks the copy
            ' even if its other columns differ from the source row.
            SqlComm1 &= " where code_dy='0'  and  code_g not in(select code_g from goroh_hasab where code_dy='1'  and   a.salmali=salmali )  "
            SqlComm1 &= " and salmali in (select code from sal_mali where code_dy='1') and code_g<>8 and code_g<>28"

            ' Groups 8 and 28 are again excluded, matching the exclusions of the sub-group copy
            ' above.
            objDbfunctions.FunQry(SqlComm1, ClsFunction.DataType.DataTable)
            کارتابلToolStripMenuItem.Visible = True

        Else


            Try
                Dim image1 As System.Drawing.Image
                ' Other modes load the alternative picture. As above, a load failure is ignored
                ' and the work-list item is hidden.
                image1 = New System.Drawing.Bitmap(buffer & "\picture\Mali.jpg")
                PictureBox2.Image = image1
            Catch ex As Exception
            End Try
            کارتابلToolStripMenuItem.Visible = False
        End If
        If set_narmafzar.NoeMali = 3 Then

            ' In NoeMali 3 every shercat row with a null sa becomes 1, so the sa = 1 check below
            ' finds rows whenever shercat has any. That check cannot hide items in this mode
            ' anyway, because it also requires NoeMali <> 3.
            objDbfunctions.FunQry_sys("update shercat set sa =1 where sa is null ", ClsFunction.DataType.DataTable)
        End If
        Dim DtabM99 As New DataTable

        ' Runs through FunQry_sys rather than FunQry, like the User_set and FrmFlag statements
        ' further down.
        DtabM99 = objDbfunctions.FunQry_sys("select sa from  shercat where  sa =1 ", ClsFunction.DataType.DataTable)
        ' With no shercat row having sa = 1 and a mode other than 3, four report and statement
        ' menu items are hidden. An empty shercat table counts as "no rows".
        If DtabM99.Rows.Count < 1 And set_narmafzar.NoeMali <> 3 Then
            گزارشصورتریزاقلامToolStripMenuItem.Visible = False
            گزارشمعاملاتفصلیToolStripMenuItem1.Visible = False
            ToolStripMenuItem2.Visible = False
            صورتوضعیتToolStripMenuItem.Visible = False
        End If

        ButtonItem50.Text = "گزارش لیست دریافت - فرمت1"
        ButtonItem51.Text = "محاسبه جرایم دیرکرد"
        ButtonItem57.Text = "محاسبه جرایم دیرکرد خاک برداری"
        ButtonItem58.Text = "گزارش لیست دریافت - فرمت2"
        If Fensaro.set_narmafzar.SystemPay = False Then


            امکاناتToolStripMenuItem.Visible = False

        Else
            Dim DtabM_u As New DataTable
            ' Checks whether the current user's User_set row has the modiriathasabdaridahyari flag
            ' set to 1. The user code is concatenated into the SQL as text.
            DtabM_u = objDbfunctions.FunQry_sys("select modiriathasabdaridahyari from User_set where modiriathasabdaridahyari=1 and code='" & set_data.code & "' ", ClsFunction.DataType.DataTable)

            ' The menu is shown when the permission row exists, or unconditionally for user code
            ' 110. It is hidden when SystemPay is off, whatever the user's permissions.
            If DtabM_u.Rows.Count > 0 Or set_data.code = 110 Then
                امکاناتToolStripMenuItem.Visible = True
            Else
                امکاناتToolStripMenuItem.Visible = False
            End If

        End If
        Try
            ' Reopens the shared Fensaro connection from its stored connection string only when it
            ' is closed. An already open connection is left as is, and an open failure is
            ' swallowed, leaving the connection closed.
            If Fensaro.set_data.con.State = ConnectionState.Closed Then
                Fensaro.set_data.con.ConnectionString = Fensaro.set_data.constring
                Fensaro.set_data.con.Open()
            End If
        Catch ex As Exception
        End Try
        ButtonItem49.Visible = False
        گزارشمعاملاتفصلیToolStripMenuItem.Visible = False
        خالیکردنپایکاهدادهToolStripMenuItem.Text = "ارسال به سامانه از چکاد"
        ارسالبهسامانهکشورToolStripMenuItem.Text = "حذف سامانه از چکاد"
        ButtonItem43.Text = "دفتر حساب"
        ' This outer Try wraps everything from here to the end of the handler. An exception not
        ' caught by an inner Try stops all remaining setup without any message.
        Try
            ' Resets the copy state fields on each load, before the financial setting helper and
            ' the view rewrites run.
            copy_r = -1
            copy_code_s = 0
            ' The budget groups of this kind first: the village views below are made from them.
            SetTanzimatMali()
            If set_narmafzar.NoeMali <> 3 Then
                ButtonItem43.Visible = True
                ButtonItem45.Visible = False
                ButtonItem46.Visible = False

                ' Financial years before 1399 get the older view shape, which lists only rows at
                ' the code_t2 level. Years from 1399 on get the newer shape, which also lists rows
                ' at higher levels.
                If set_data.salmali < 1399 Then
                    ' The revenue view takes every serch_hasab row of group '7' with code_t2 > 0.
                    ' The RIGHT OUTER JOIN keeps accounts that have no budget row, with null
                    ' amounts. sum_mab_p_v_g is the sum of the two estimate columns and is null
                    ' whenever either side is null.
                    objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)
                    ' The expense view takes group '8' rows of code_k 1 or 2 at the code_t2 level,
                    ' exposes code_h_t2 under the name code_h, and adds a constant g_fahal of '0'.
                    ' Screens reading this view get those column names whichever branch wrote it.
                    objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)
                Else
                    ' From 1399 on, code_k 1 rows still need code_t2 > 0, while code_k > 1 rows
                    ' are taken at the code_t level (code_t2 = 0, code_t > 0). The CASE fills
                    ' name_t2 and code_h_t2 from that level. For example, a row with code_k 2,
                    ' code_t 5 and code_t2 0 shows name_t as name_t2 and code_ht as code_h_t2.
                    objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '7') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)
                    ' Rows are chosen per code_k: 1 needs code_t2 > 0, 2 needs code_t > 0 and 3
                    ' needs code_m > 0. Names and codes fall back from the t2 level to t, then to
                    ' m. For example, a code_k 3 row with code_t 0 and code_t2 0 shows name_m and
                    ' code_hm.
                    objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '8') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)

                End If

            Else
                ' For NoeMali 3, the revenue and expense views use groups '6' and '7' instead
                ' of '7' and '8', the CodeGDaramad / CodeGHazine values SetTanzimatMali gave.
                ButtonItem43.Visible = True
                ButtonItem45.Visible = True
                ButtonItem46.Visible = True
                ' In mode 3, revenue is read from group '6' instead of '7', still limited to rows
                ' at the code_t2 level.
                objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,        serch_hasab.code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (serch_hasab.code_g = '6') AND (serch_hasab.code_t2 > 0)", ClsFunction.DataType.DataTable)

                ' In mode 3, expenses are read from group '7' instead of '8', keeping the older
                ' row selection of code_k 1 or 2 with code_t2 > 0.
                objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, serch_hasab.name_t2,   serch_hasab.code_h_t2 AS code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '7') AND (serch_hasab.code_k = 1 OR       serch_hasab.code_k = 2) AND (serch_hasab.code_t2 > 0) ", ClsFunction.DataType.DataTable)

                ' This branch runs only when NoeMali is 3, so here the financial year alone
                ' decides. From 1402 on, both views just written are redefined again with the
                ' per-level selection, so the definitions above last only for earlier years.
                If set_narmafzar.NoeMali = 3 And set_data.salmali >= 1402 Then
                    ' CodeGDaramad is concatenated inside the quotes, so a value of 6 yields
                    ' code_g = '6'. The assignments to CodeGDaramad and CodeGHazine further down
                    ' in this handler come after this point, so this statement uses the values
                    ' they held before it.
                    objDbfunctions.FunQry(" ALTER  VIEW   budje_pishnahadi_daramad_show AS SELECT      serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else serch_hasab.name_t end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else     serch_hasab.code_ht end as  code_h_t2, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy,    budje_pishnahadi_daramad_1.mab_p_v_g_dore_gabl, budje_pishnahadi_daramad_1.mab_p_b_m_dore_gabl, budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord,          budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord, budje_pishnahadi_daramad_1.mab_boje_p, budje_pishnahadi_daramad_1.sahm_jari,         budje_pishnahadi_daramad_1.mab_p_v_g_sa_mabna_baravord + budje_pishnahadi_daramad_1.mab_p_v_g_noh_mabna_baravord AS sum_mab_p_v_g, budje_pishnahadi_daramad_1.mab_boje_m,         budje_pishnahadi_daramad_1.sahm_jari_m, budje_pishnahadi_daramad_1.mab_boje_motamem, budje_pishnahadi_daramad_1.sahm_jarie_motamem, budje_pishnahadi_daramad_1.mab_boje_motamem_p,        budje_pishnahadi_daramad_1.sahm_jarie_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,       serch_hasab.name_t,  budje_pishnahadi_daramad_1.MR5     FROM          budje_pishnahadi_daramad AS budje_pishnahadi_daramad_1 RIGHT OUTER JOIN      serch_hasab ON budje_pishnahadi_daramad_1.salmali = serch_hasab.salmali AND budje_pishnahadi_daramad_1.code_g = serch_hasab.code_g AND      budje_pishnahadi_daramad_1.code_k = serch_hasab.code_k AND budje_pishnahadi_daramad_1.code_m = serch_hasab.code_m AND       budje_pishnahadi_daramad_1.code_t = serch_hasab.code_t AND budje_pishnahadi_daramad_1.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_daramad_1.code_a = serch_hasab.code_a AND budje_pishnahadi_daramad_1.code_sh = serch_hasab.code_sh AND     budje_pishnahadi_daramad_1.code_b = serch_hasab.code_b AND budje_pishnahadi_daramad_1.code_da = serch_hasab.code_da AND           budje_pishnahadi_daramad_1.code_dy = serch_hasab.code_dy WHERE        (dbo.serch_hasab.code_g = '" & CodeGDaramad & "') AND ( (dbo.serch_hasab.code_t2 > 0 and dbo.serch_hasab.code_k=1 ) or(dbo.serch_hasab.code_t2 = 0 and dbo.serch_hasab.code_t > 0 and  dbo.serch_hasab.code_k>1 )) ", ClsFunction.DataType.DataTable)
                    ' Same per-level selection as the 1399+ expense view, but the group comes from
                    ' CodeGHazine rather than a fixed '8'.
                    objDbfunctions.FunQry(" ALTER  VIEW  budje_pishnahadi_hazinejari_show AS SELECT        serch_hasab.salmali, serch_hasab.code_g, serch_hasab.code_k, serch_hasab.code_m, serch_hasab.code_t, serch_hasab.code_t2, case when  serch_hasab.code_t2>0 then  serch_hasab.name_t2 else   case when  serch_hasab.code_t>0 then   serch_hasab.name_t else serch_hasab.name_m end   end as name_t2  ,    case when  serch_hasab.code_t2>0 then       serch_hasab.code_h_t2 else    case when  serch_hasab.code_t>0 then    serch_hasab.code_ht else   serch_hasab.code_hm end end as  code_h, serch_hasab.code_a, serch_hasab.code_sh, serch_hasab.code_b, serch_hasab.code_da, serch_hasab.code_dy, '0' AS g_fahal,         budje_pishnahadi_hazinejari.tadad_g_salmagabl, budje_pishnahadi_hazinejari.mab_g_salmagabl, budje_pishnahadi_hazinejari.tadad_mosavab_salgab,         budje_pishnahadi_hazinejari.mab_mosavab_salgabl, budje_pishnahadi_hazinejari.tadad_pishnadi, budje_pishnahadi_hazinejari.mab_pishnadi, budje_pishnahadi_hazinejari.tadad_mosavab,       budje_pishnahadi_hazinejari.mab_mosavab, budje_pishnahadi_hazinejari.tadad_motamem, budje_pishnahadi_hazinejari.mab_motamem, budje_pishnahadi_hazinejari.tadad_motamem_p,          budje_pishnahadi_hazinejari.mab_motamem_p, serch_hasab.code_hk, serch_hasab.name_k, serch_hasab.code_hm, serch_hasab.name_m, serch_hasab.code_ht,     serch_hasab.name_t FROM            budje_pishnahadi_hazinejari RIGHT OUTER JOIN     serch_hasab ON budje_pishnahadi_hazinejari.code_dy = serch_hasab.code_dy AND budje_pishnahadi_hazinejari.code_da = serch_hasab.code_da AND       budje_pishnahadi_hazinejari.code_b = serch_hasab.code_b AND budje_pishnahadi_hazinejari.code_sh = serch_hasab.code_sh AND        budje_pishnahadi_hazinejari.code_a = serch_hasab.code_a AND budje_pishnahadi_hazinejari.code_t2 = serch_hasab.code_t2 AND     budje_pishnahadi_hazinejari.code_t = serch_hasab.code_t AND budje_pishnahadi_hazinejari.code_m = serch_hasab.code_m AND    budje_pishnahadi_hazinejari.code_k = serch_hasab.code_k AND budje_pishnahadi_hazinejari.code_g = serch_hasab.code_g AND       budje_pishnahadi_hazinejari.salmali = serch_hasab.salmali WHERE        (serch_hasab.code_g = '" & CodeGHazine & "') AND( (serch_hasab.code_k = 1 AND serch_hasab.code_t2 > 0) OR (serch_hasab.code_k =2 AND serch_hasab.code_t > 0)OR (serch_hasab.code_k =3 AND serch_hasab.code_m > 0)) ", ClsFunction.DataType.DataTable)
                End If
            End If
            ToolStripMenuItem3.Visible = False
            ' The item appears only when SystemMoadiyan is on; otherwise it stays hidden from the
            ' line above.
            If Fensaro.set_narmafzar.SystemMoadiyan = True Then
                ToolStripMenuItem3.Visible = True
            End If

            درخواستوجهToolStripMenuItem.Visible = False
            تخصیصوجهToolStripMenuItem.Visible = False
            مروراعتباراتToolStripMenuItem.Visible = False
            ToolStripSeparator27.Visible = False
            ' User code 110 sees the fund request, allocation and credit review items and the two
            ' account-code maintenance items, regardless of the system flags.
            If code = 110 Then
                درخواستوجهToolStripMenuItem.Visible = True
                تخصیصوجهToolStripMenuItem.Visible = True
                مروراعتباراتToolStripMenuItem.Visible = True
                ToolStripSeparator27.Visible = True
                بازسازیکدحسابهاToolStripMenuItem.Visible = True
                آپدیتکدینکToolStripMenuItem.Visible = True

            Else
                ' Other users see the three fund items only when SystemKh or SystemKh7 is on, and
                ' never see the two maintenance items.
                If Fensaro.set_narmafzar.SystemKh = True Or Fensaro.set_narmafzar.SystemKh7 = True Then
                    درخواستوجهToolStripMenuItem.Visible = True
                    تخصیصوجهToolStripMenuItem.Visible = True
                    مروراعتباراتToolStripMenuItem.Visible = True
                    ToolStripSeparator27.Visible = True
                End If
                بازسازیکدحسابهاToolStripMenuItem.Visible = False
                آپدیتکدینکToolStripMenuItem.Visible = False

            End If

            Bar1.AutoHide = False

            ia = 0
            ToolStripStatusLabel10.Text = ""

            ' AllowUpgradesDate and date_roze are compared as strings under Option Compare Text,
            ' so the result is correct only when both use the same fixed-width year-month-day
            ' format. An empty AllowUpgradesDate skips both branches and leaves the label blank.
            If Fensaro.set_data.AllowUpgradesDate < Fensaro.set_data.date_roze And Fensaro.set_data.AllowUpgradesDate <> "" Then
                ToolStripStatusLabel10.ForeColor = Drawing.Color.Red

                sa = "نرم افزار چکاد بعلت اتمام تاریخ پشتیبانی در مورخه  " & Fensaro.set_data.AllowUpgradesDate & " قابل بروزرسانی نمی باشد"
            Else
                sa = ""
                ToolStripStatusLabel10.Text = ""
                ' When support has not yet ended, the status label shows the end date in green.
                ' The red branch above only builds the message in sa.
                If Fensaro.set_data.AllowUpgradesDate >= Fensaro.set_data.date_roze And Fensaro.set_data.AllowUpgradesDate <> "" Then
                    ToolStripStatusLabel10.ForeColor = Drawing.Color.Green

                    sa = "تاریخ اتمام پشتیبانی : " & Fensaro.set_data.AllowUpgradesDate & ""
                    ToolStripStatusLabel10.Text = sa
                End If

            End If

            آدرسToolStripMenuItem.Text = "دفتر تلفن"
            دربارهماToolStripMenuItem.Visible = False
            ' ToolStripMenuItem2 stays visible only in modes 1, 3 and 4; any other NoeMali hides
            ' it.
            If set_narmafzar.NoeMali <> 3 And set_narmafzar.NoeMali <> 1 And set_narmafzar.NoeMali <> 4 Then


                ToolStripMenuItem2.Visible = False


            Else
            End If
            If set_data.code <> 110 Then

            End If
            ' The financial statements sidebar item is shown in modes 1, 3 and 4 and hidden in
            ' every other mode.
            If set_narmafzar.NoeMali = 4 Or set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 3 Then
                SideBarPanelItem11.Visible = True

            Else
                SideBarPanelItem11.Visible = False

            End If

            ' Mode 1 gets the surplus/deficit caption on ButtonItem34; every other mode, 3
            ' included, gets the profit-and-loss caption.
            If set_narmafzar.NoeMali = 1 Then
                ButtonItem34.Text = "مازاد و کسری"
            Else
                ButtonItem34.Text = "سود و زیان"

            End If
            If set_narmafzar.NoeMali = 3 Then
                ' In mode 3, sets code_h and code_boje to 32040 on the detail account matched by
                ' its exact name. Only years whose shoro starts with 1396 are touched, matched on
                ' the row's own code_dy and code_da. The UPDATE is idempotent, so repeating it on
                ' each load changes nothing further.
                objDbfunctions.FunQry(" update tafsili_hasab set code_h='32040',code_boje='32040' where name_t=N'طرح لوله گذاری ، تعمیرات و نگهداری و تجهیز امور آب شرب'  and salmali in(select code from  sal_mali  where  tafsili_hasab.code_dy=code_dy and tafsili_hasab.code_da=code_da and substring(shoro,1,4)='1396')   ", ClsFunction.DataType.DataTable)
            End If
            If set_narmafzar.NoeMali <> 3 Then

                ' Redefines tafrig_bodje_10 so that it reads expense budgets from group '8'. For
                ' each boje_jam row it takes mab_bad minus mab_bas from sanad_jam(@date) and
                ' divides by @TagsimArgam. Rows with code_k '1' or '2' (below '3' as text) go to
                ' sahme_etabarat_jari and rows with '3' to sahme_etabarat_omrani. For example,
                ' 7,500,000 minus 2,500,000 with @TagsimArgam of 1,000,000 gives 5. Null budget
                ' amounts become 0.
                objDbfunctions.FunQry("ALTER PROCEDURE [dbo].[tafrig_bodje_10]   ( @sal int,@code_a char(10) ,@code_sh char(10) ,@code_b char(10) ,@code_da char(10) ,@code_dy char(10),@date char(10),@TagsimArgam int) AS SELECT     dbo.boje_jam.code_g, dbo.boje_jam.code_k, dbo.boje_jam.code_m,     dbo.boje_jam.code_t, dbo.boje_jam.code_t2, dbo.boje_jam.code_hk,     dbo.boje_jam.name_k, dbo.boje_jam.code_hm, dbo.boje_jam.name_m,   dbo.boje_jam.code_ht, dbo.boje_jam.name_t, dbo.boje_jam.code_h_t2,     dbo.boje_jam.name_t2, CASE WHEN (dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas) IS NOT NULL  and  dbo.sanad_jam.code_k<'3' THEN round((dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas)/@TagsimArgam,0) ELSE 0 END AS sahme_etabarat_jari, CASE WHEN dbo.sanad_jam.code_k='3'    THEN round((dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas)/@TagsimArgam,0) ELSE 0 END AS sahme_etabarat_omrani,  CASE WHEN (dbo.boje_jam.mab_boje_p) IS NOT NULL   THEN dbo.boje_jam.mab_boje_p ELSE 0 END as mab_boje_p,  CASE WHEN (dbo.boje_jam.mab_boje_m) IS NOT NULL   THEN dbo.boje_jam.mab_boje_m ELSE 0 END as mab_boje_m,  CASE WHEN (dbo.boje_jam.mab_boje_motamem_p) IS NOT NULL   THEN dbo.boje_jam.mab_boje_motamem_p ELSE 0 END as mab_boje_motamem_p,  CASE WHEN (dbo.boje_jam.mab_boje_motamem) IS NOT NULL  THEN dbo.boje_jam.mab_boje_motamem ELSE 0 END as mab_boje_motamem FROM         dbo.boje_jam LEFT OUTER JOIN    dbo.sanad_jam ( @date ) ON dbo.boje_jam.salmali = dbo.sanad_jam.salmali    and   dbo.boje_jam.code_g = dbo.sanad_jam.code_g AND   dbo.boje_jam.code_k = dbo.sanad_jam.code_k AND    dbo.boje_jam.code_m = dbo.sanad_jam.code_m AND      dbo.boje_jam.code_t = dbo.sanad_jam.code_t AND   dbo.boje_jam.code_t2 = dbo.sanad_jam.code_t2 AND      dbo.boje_jam.code_a = dbo.sanad_jam.code_a AND     dbo.boje_jam.code_sh = dbo.sanad_jam.code_sh AND      dbo.boje_jam.code_b = dbo.sanad_jam.code_b AND    dbo.boje_jam.code_da = dbo.sanad_jam.code_da AND     dbo.boje_jam.code_dy = dbo.sanad_jam.code_dy WHERE     dbo.boje_jam.salmali=@sal and  (dbo.boje_jam.code_g = '8')   and  dbo.boje_jam.code_a = @code_a  and dbo.boje_jam.code_sh = @code_sh and dbo.boje_jam.code_b = @code_b  and dbo.boje_jam.code_da = @code_da  and dbo.boje_jam.code_dy = @code_dy", ClsFunction.DataType.DataTable)
            Else
                ' Same procedure body for mode 3, except that boje_jam is filtered on group '7',
                ' the expense group of that mode.
                objDbfunctions.FunQry("ALTER PROCEDURE [dbo].[tafrig_bodje_10]   ( @sal int,@code_a char(10) ,@code_sh char(10) ,@code_b char(10) ,@code_da char(10) ,@code_dy char(10),@date char(10),@TagsimArgam int)AS SELECT     dbo.boje_jam.code_g, dbo.boje_jam.code_k, dbo.boje_jam.code_m,     dbo.boje_jam.code_t, dbo.boje_jam.code_t2, dbo.boje_jam.code_hk,    dbo.boje_jam.name_k, dbo.boje_jam.code_hm, dbo.boje_jam.name_m,     dbo.boje_jam.code_ht, dbo.boje_jam.name_t, dbo.boje_jam.code_h_t2,      dbo.boje_jam.name_t2, CASE WHEN (dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas) IS NOT NULL  and  dbo.sanad_jam.code_k<'3'    THEN round((dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas)/@TagsimArgam,0) ELSE 0 END AS sahme_etabarat_jari, CASE WHEN dbo.sanad_jam.code_k='3'    THEN round((dbo.sanad_jam.mab_bad - dbo.sanad_jam.mab_bas)/@TagsimArgam,0) ELSE 0 END AS sahme_etabarat_omrani,  CASE WHEN (dbo.boje_jam.mab_boje_p) IS NOT NULL      THEN dbo.boje_jam.mab_boje_p ELSE 0 END as mab_boje_p,  CASE WHEN (dbo.boje_jam.mab_boje_m) IS NOT NULL     THEN dbo.boje_jam.mab_boje_m ELSE 0 END as mab_boje_m,  CASE WHEN (dbo.boje_jam.mab_boje_motamem_p) IS NOT NULL     THEN dbo.boje_jam.mab_boje_motamem_p ELSE 0 END as mab_boje_motamem_p,  CASE WHEN (dbo.boje_jam.mab_boje_motamem) IS NOT NULL    THEN dbo.boje_jam.mab_boje_motamem ELSE 0 END as mab_boje_motamem FROM         dbo.boje_jam LEFT OUTER JOIN   dbo.sanad_jam ( @date ) ON dbo.boje_jam.salmali = dbo.sanad_jam.salmali       and   dbo.boje_jam.code_g = dbo.sanad_jam.code_g AND    dbo.boje_jam.code_k = dbo.sanad_jam.code_k AND     dbo.boje_jam.code_m = dbo.sanad_jam.code_m AND   dbo.boje_jam.code_t = dbo.sanad_jam.code_t AND    dbo.boje_jam.code_t2 = dbo.sanad_jam.code_t2 AND    dbo.boje_jam.code_a = dbo.sanad_jam.code_a AND   dbo.boje_jam.code_sh = dbo.sanad_jam.code_sh AND    dbo.boje_jam.code_b = dbo.sanad_jam.code_b AND     dbo.boje_jam.code_da = dbo.sanad_jam.code_da AND    dbo.boje_jam.code_dy = dbo.sanad_jam.code_dy WHERE     dbo.boje_jam.salmali=@sal and  (dbo.boje_jam.code_g = '7')   and  dbo.boje_jam.code_a = @code_a  and dbo.boje_jam.code_sh = @code_sh and dbo.boje_jam.code_b = @code_b  and dbo.boje_jam.code_da = @code_da  and dbo.boje_jam.code_dy = @code_dy", ClsFunction.DataType.DataTable)

            End If


            ' The inner Try covers date, mode and menu setup. A failure here skips to the divisor
            ' and procedure setup below instead of ending the whole load.
            Try

                Try
                    ' Takes the date from the server named in set_data.ServerName, so every client
                    ' uses one clock. If that call throws, it falls back to the local machine's
                    ' clock.
                    dRemoteDate = ClassGetDateServer.GetNetRemoteTOD(Fensaro.set_data.ServerName)
                Catch ex As Exception
                    dRemoteDate = Now
                End Try
                set_code_bank()
                ' date_roze becomes the Shamsi form of the server date. It is set after the
                ' support-date comparison above, so that comparison used the value from before
                ' this load.
                date_roze = MiladiToShamsi(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
                moshakhasat = ""

                ' Revenue and expense group numbers: 7 and 8 by default, 6 and 7 in mode 3. These
                ' are the same pairs the view definitions above use for each mode.
                CodeGDaramad = 7
                CodeGHazine = 8
                If set_narmafzar.NoeMali = 3 Then
                    CodeGDaramad = 6
                    CodeGHazine = 7
                    بودجهToolStripMenuItem.Visible = False
                    ToolStripMenuItem1.Visible = True
                    مشخصاتشرکتToolStripMenuItem.Visible = True
                    NoeShahr = "روستایی"
                    NameShahr = "دهیاری"
                Else


                    ' Outside mode 3, the organisation codes code_a, code_b, code_sh and code_da
                    ' are reset to 0. Every later query that filters on them (sal_mali, samat,
                    ' moein_hasab, FrmFlag) therefore uses 0 in these modes.
                    set_data.code_a = 0
                    set_data.code_b = 0
                    set_data.code_sh = 0
                    set_data.code_da = 0
                    ' NoeVorod 1 selects code_dy "1" and any other value selects "0". Later
                    ' lookups filter on this code_dy.
                    If set_narmafzar.NoeVorod = 1 Then
                        set_data.code_dy = "1"
                    Else
                        set_data.code_dy = "0"
                    End If
                    ' Modes 0, 1 and 5 with SystemB on hide the budget menu, show
                    ' ToolStripMenuItem1 and take the NoeShahr/NameShahr pair for that case. When
                    ' shorab is set, a second pair replaces it.
                    If (set_narmafzar.NoeMali = 0 Or set_narmafzar.NoeMali = 1 Or set_narmafzar.NoeMali = 5) And set_narmafzar.SystemB = True Then
                        بودجهToolStripMenuItem.Visible = False
                        ToolStripMenuItem1.Visible = True
                        NoeShahr = "شهری"
                        NameShahr = "شهرداری"
                        If shorab Then
                            NoeShahr = "بخش"
                            NameShahr = "بخشداری"
                        End If
                    Else
                        بودجهToolStripMenuItem.Visible = True
                        ToolStripMenuItem1.Visible = False
                    End If
                    مشخصاتشرکتToolStripMenuItem.Visible = False
                End If
                SideBarPanelItem10.Visible = True
                ' NoeMali 4, or NoeVorod 1 outside mode 3, hides the budget menus, the company
                ' details item and SidebarPanelItem10. This overrides the visibility chosen just
                ' above.
                If (set_narmafzar.NoeMali = 4 Or set_narmafzar.NoeVorod = 1) And set_narmafzar.NoeMali <> 3 Then
                    بودجهToolStripMenuItem.Visible = False
                    ToolStripMenuItem1.Visible = False
                    مشخصاتشرکتToolStripMenuItem.Visible = False
                    SideBarPanelItem10.Visible = False
                End If
                ' The receipt menu and its dock item are hidden when system_daryaft is off or
                ' NoeVorod is 1.
                If set_narmafzar.system_daryaft = False Or set_narmafzar.NoeVorod = 1 Then
                    دریافتToolStripMenuItem.Visible = False
                    DockContainerItem9.Visible = False
                End If
                If set_narmafzar.system_daryaft = False Or set_narmafzar.NoeVorod = 1 Then
                    دریافتToolStripMenuItem.Visible = False
                    DockContainerItem9.Visible = False
                End If
                ' The revenue menu is visible only when system_daramad is on and NoeVorod is not
                ' 1.
                If set_narmafzar.system_daramad = False Or set_narmafzar.NoeVorod = 1 Then
                    درآمدToolStripMenuItem.Visible = False
                Else
                    درآمدToolStripMenuItem.Visible = True
                End If

                ' Asnaddaryafti is shown only for NoeVorod 1, the case in which the receipt and
                ' revenue menus above are hidden.
                If set_narmafzar.NoeVorod <> 1 Then
                    Asnaddaryafti.Visible = False
                Else
                    Asnaddaryafti.Visible = True
                End If

                DisableCloseButton(Me.Handle)


                DockContainerItem6.Text = "  گزارشات   حسابداری  "
                ' Val turns the user code into a number, so a code stored with spaces or as text
                ' still matches 110.
                If Val(set_data.code) = 110 Then
                    خالیکردنپایکاهدادهToolStripMenuItem.Visible = True
                    ارسالبهسامانهکشورToolStripMenuItem.Visible = True
                Else
                    خالیکردنپایکاهدادهToolStripMenuItem.Visible = False
                    ارسالبهسامانهکشورToolStripMenuItem.Visible = False
                End If





                If Val(set_data.code) <> 110 Then
                    تعویضکدToolStripMenuItem.Visible = False
                    BubbleButton4.Visible = False
                End If

                If set_narmafzar.NoeVorod = 1 Then
                    emkanat.Visible = False
                    امکاناتToolStripMenuItem1.Visible = False

                End If
                ' SetErsal runs first so that Ersal holds a fresh value when it is read on the
                ' next line.
                calriro.Form_Tanzimat1.SetErsal()
                If calriro.Form_Tanzimat1.Ersal = 0 Or set_narmafzar.NoeMali <> 3 Then
                    ارسالاطاعاتToolStripMenuItem.Visible = False
                Else
                    ارسالاطاعاتToolStripMenuItem.Visible = False

                End If

            Catch ex As Exception
            End Try

            ' 1,000,000 outside mode 3 and 1 in mode 3. The value is stored in
            ' TagsimArgamDarErsalExil for code that reads it later.
            If set_narmafzar.NoeMali <> 3 Then
                TagsimArgamDarErsalExil = 1000000
            Else
                TagsimArgamDarErsalExil = 1
            End If

            ' TabileArgamBeMelion is true when the current financial year row, for the current
            ' organisation codes and code_dy, has the flag set to '1'. The lookup uses id_salmali
            ' as it stands here; the year lookup further down may change id_salmali afterwards
            ' without this flag being recomputed.
            dtab = objDbfunctions.FunQry("  select TabileArgamBeMelion from sal_mali where code='" & id_salmali & "'  and  TabileArgamBeMelion='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


            If dtab.Rows.Count > 0 Then
                TabileArgamBeMelion = True
            Else
                TabileArgamBeMelion = False
            End If
            ' Sets the six count columns of budje_pishnahadi_hazinejari to numeric(10, 0): whole
            ' numbers of up to ten digits. Running this on every load keeps these column types the
            ' same on every database this form connects to.
            objDbfunctions.FunQry(" ALTER TABLE budje_pishnahadi_hazinejari   ALTER COLUMN   tadad_g_salmagabl  [numeric](10, 0) ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" ALTER TABLE budje_pishnahadi_hazinejari   ALTER COLUMN   tadad_mosavab_salgab   [numeric](10, 0) ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" ALTER TABLE budje_pishnahadi_hazinejari   ALTER COLUMN   tadad_pishnadi  [numeric](10, 0) ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" ALTER TABLE budje_pishnahadi_hazinejari  ALTER COLUMN   tadad_mosavab   [numeric](10, 0) ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" ALTER TABLE budje_pishnahadi_hazinejari  ALTER COLUMN   tadad_motamem   [numeric](10, 0) ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" ALTER TABLE budje_pishnahadi_hazinejari  ALTER COLUMN   tadad_motamem_p   [numeric](10, 0) ", ClsFunction.DataType.DataTable)

            Dim sqlcomm As String
            ' Tafrigbodjetafsili picks its document filter by @code_s_min. Above 0 it keeps
            ' sanad_kol rows with code_s between the two codes; at 0 or below it keeps rows with
            ' date_s between the two dates. Both paths count only documents with sabt_m = 1 and
            ' noe not 1 or 2 (or null), and turn null sums into 0.
            sqlcomm = "ALTER PROCEDURE [dbo].[Tafrigbodjetafsili]  ( @date_s_min char(10),@date_s_max char(10), @code_s_min int, @code_s_max int     )AS begin if @code_s_min > 0   begin" &
                " SELECT        serch_hasab_tafrig_tafzel.salmali, serch_hasab_tafrig_tafzel.name_g, serch_hasab_tafrig_tafzel.code_g,  serch_hasab_tafrig_tafzel.code_k, serch_hasab_tafrig_tafzel.code_m, serch_hasab_tafrig_tafzel.code_t,   serch_hasab_tafrig_tafzel.name_k, serch_hasab_tafrig_tafzel.code_hk, serch_hasab_tafrig_tafzel.name_m,  serch_hasab_tafrig_tafzel.code_hm, serch_hasab_tafrig_tafzel.name_t, serch_hasab_tafrig_tafzel.code_ht, case when  SUM(sanad_kol.mab_bad) is null then 0 else  SUM(sanad_kol.mab_bad) end AS mab_bad, case when  SUM(sanad_kol.mab_bas) is null then 0 else  SUM(sanad_kol.mab_bas) end AS mab_bas, boje_kol.sum_mande, serch_hasab_tafrig_tafzel.code_a,  serch_hasab_tafrig_tafzel.code_sh, serch_hasab_tafrig_tafzel.code_b, serch_hasab_tafrig_tafzel.code_da,  serch_hasab_tafrig_tafzel.code_dy, serch_hasab_tafrig_tafzel.code_t2, serch_hasab_tafrig_tafzel.code_h_t2,     serch_hasab_tafrig_tafzel.name_t2" &
                " FROM            sanad_kol FULL OUTER JOIN   serch_hasab_tafrig_tafzel ON sanad_kol.code_t2 = serch_hasab_tafrig_tafzel.code_t2 AND sanad_kol.sabt_m = 1 AND    sanad_kol.code_dy = serch_hasab_tafrig_tafzel.code_dy AND sanad_kol.code_da = serch_hasab_tafrig_tafzel.code_da AND     sanad_kol.code_b = serch_hasab_tafrig_tafzel.code_b AND sanad_kol.code_sh = serch_hasab_tafrig_tafzel.code_sh AND ((sanad_kol.noe <> 1 AND sanad_kol.noe <> 2) OR    sanad_kol.noe IS NULL)AND     sanad_kol.code_a = serch_hasab_tafrig_tafzel.code_a AND sanad_kol.code_t = serch_hasab_tafrig_tafzel.code_t AND     sanad_kol.code_m = serch_hasab_tafrig_tafzel.code_m AND sanad_kol.code_k = serch_hasab_tafrig_tafzel.code_k AND     sanad_kol.code_g = serch_hasab_tafrig_tafzel.code_g AND sanad_kol.salmali = serch_hasab_tafrig_tafzel.salmali " & vbTab & vbTab & vbTab & vbTab & "  and  sanad_kol.code_s between @code_s_min and @code_s_max" &
                "  FULL OUTER JOIN    boje_kol ON serch_hasab_tafrig_tafzel.code_t2 = boje_kol.code_t2 AND serch_hasab_tafrig_tafzel.code_dy = boje_kol.code_dy AND    serch_hasab_tafrig_tafzel.code_da = boje_kol.code_da AND serch_hasab_tafrig_tafzel.code_b = boje_kol.code_b AND      serch_hasab_tafrig_tafzel.code_sh = boje_kol.code_sh AND serch_hasab_tafrig_tafzel.code_a = boje_kol.code_a AND    serch_hasab_tafrig_tafzel.code_t = boje_kol.code_t AND serch_hasab_tafrig_tafzel.code_m = boje_kol.code_m AND    serch_hasab_tafrig_tafzel.code_k = boje_kol.code_k AND serch_hasab_tafrig_tafzel.code_g = boje_kol.code_g AND     serch_hasab_tafrig_tafzel.salmali = boje_kol.salmali" &
                " GROUP BY serch_hasab_tafrig_tafzel.salmali, serch_hasab_tafrig_tafzel.code_g, serch_hasab_tafrig_tafzel.name_g,    serch_hasab_tafrig_tafzel.code_k, serch_hasab_tafrig_tafzel.name_k, serch_hasab_tafrig_tafzel.code_hk,   serch_hasab_tafrig_tafzel.code_m, serch_hasab_tafrig_tafzel.name_m, serch_hasab_tafrig_tafzel.code_hm,    serch_hasab_tafrig_tafzel.code_t, serch_hasab_tafrig_tafzel.name_t, serch_hasab_tafrig_tafzel.code_ht, boje_kol.sum_mande,     serch_hasab_tafrig_tafzel.code_a, serch_hasab_tafrig_tafzel.code_sh, serch_hasab_tafrig_tafzel.code_b,      serch_hasab_tafrig_tafzel.code_da, serch_hasab_tafrig_tafzel.code_dy, serch_hasab_tafrig_tafzel.code_t2,         serch_hasab_tafrig_tafzel.code_h_t2, serch_hasab_tafrig_tafzel.name_t2" & vbTab & " having    serch_hasab_tafrig_tafzel.salmali is not null  end  else  begin" &
                " SELECT        serch_hasab_tafrig_tafzel.salmali, serch_hasab_tafrig_tafzel.name_g, serch_hasab_tafrig_tafzel.code_g,  serch_hasab_tafrig_tafzel.code_k, serch_hasab_tafrig_tafzel.code_m, serch_hasab_tafrig_tafzel.code_t,  serch_hasab_tafrig_tafzel.name_k, serch_hasab_tafrig_tafzel.code_hk, serch_hasab_tafrig_tafzel.name_m,    serch_hasab_tafrig_tafzel.code_hm, serch_hasab_tafrig_tafzel.name_t, serch_hasab_tafrig_tafzel.code_ht, case when  SUM(sanad_kol.mab_bad) is null then 0 else  SUM(sanad_kol.mab_bad) end  AS mab_bad, case when  SUM(sanad_kol.mab_bas) is null then 0 else  SUM(sanad_kol.mab_bas) end AS mab_bas, boje_kol.sum_mande, serch_hasab_tafrig_tafzel.code_a,   serch_hasab_tafrig_tafzel.code_sh, serch_hasab_tafrig_tafzel.code_b, serch_hasab_tafrig_tafzel.code_da,     serch_hasab_tafrig_tafzel.code_dy, serch_hasab_tafrig_tafzel.code_t2, serch_hasab_tafrig_tafzel.code_h_t2,    serch_hasab_tafrig_tafzel.name_t2" &
                "  FROM            sanad_kol FULL OUTER JOIN  serch_hasab_tafrig_tafzel ON sanad_kol.code_t2 = serch_hasab_tafrig_tafzel.code_t2 AND sanad_kol.sabt_m = 1 AND   sanad_kol.code_dy = serch_hasab_tafrig_tafzel.code_dy AND sanad_kol.code_da = serch_hasab_tafrig_tafzel.code_da AND     sanad_kol.code_b = serch_hasab_tafrig_tafzel.code_b AND sanad_kol.code_sh = serch_hasab_tafrig_tafzel.code_sh AND  sanad_kol.code_a = serch_hasab_tafrig_tafzel.code_a AND sanad_kol.code_t = serch_hasab_tafrig_tafzel.code_t  AND ((sanad_kol.noe <> 1 AND sanad_kol.noe <> 2) OR  sanad_kol.noe IS NULL) AND  sanad_kol.code_m = serch_hasab_tafrig_tafzel.code_m AND sanad_kol.code_k = serch_hasab_tafrig_tafzel.code_k AND  sanad_kol.code_g = serch_hasab_tafrig_tafzel.code_g AND sanad_kol.salmali = serch_hasab_tafrig_tafzel.salmali  " & vbTab & vbTab & "  and  sanad_kol.date_s between @date_s_min and @date_s_max" &
                " FULL OUTER JOIN  boje_kol ON serch_hasab_tafrig_tafzel.code_t2 = boje_kol.code_t2 AND serch_hasab_tafrig_tafzel.code_dy = boje_kol.code_dy AND    serch_hasab_tafrig_tafzel.code_da = boje_kol.code_da AND serch_hasab_tafrig_tafzel.code_b = boje_kol.code_b AND    serch_hasab_tafrig_tafzel.code_sh = boje_kol.code_sh AND serch_hasab_tafrig_tafzel.code_a = boje_kol.code_a AND    serch_hasab_tafrig_tafzel.code_t = boje_kol.code_t AND serch_hasab_tafrig_tafzel.code_m = boje_kol.code_m AND    serch_hasab_tafrig_tafzel.code_k = boje_kol.code_k AND serch_hasab_tafrig_tafzel.code_g = boje_kol.code_g AND   serch_hasab_tafrig_tafzel.salmali = boje_kol.salmali" & vbTab & vbTab & vbTab & vbTab & "  GROUP BY serch_hasab_tafrig_tafzel.salmali, serch_hasab_tafrig_tafzel.code_g, serch_hasab_tafrig_tafzel.name_g,    serch_hasab_tafrig_tafzel.code_k, serch_hasab_tafrig_tafzel.name_k, serch_hasab_tafrig_tafzel.code_hk,   serch_hasab_tafrig_tafzel.code_m, serch_hasab_tafrig_tafzel.name_m, serch_hasab_tafrig_tafzel.code_hm,    serch_hasab_tafrig_tafzel.code_t, serch_hasab_tafrig_tafzel.name_t, serch_hasab_tafrig_tafzel.code_ht, boje_kol.sum_mande,   serch_hasab_tafrig_tafzel.code_a, serch_hasab_tafrig_tafzel.code_sh, serch_hasab_tafrig_tafzel.code_b,     serch_hasab_tafrig_tafzel.code_da, serch_hasab_tafrig_tafzel.code_dy, serch_hasab_tafrig_tafzel.code_t2,      serch_hasab_tafrig_tafzel.code_h_t2, serch_hasab_tafrig_tafzel.name_t2" & vbTab & vbTab & " having    serch_hasab_tafrig_tafzel.salmali is not null end end"


            ' The filters sit in the FULL OUTER JOIN condition, so an account with no matching
            ' documents still appears, with sums of 0. Document rows that match no account get a
            ' null salmali and are removed by the HAVING clause.
            objDbfunctions.FunQry(sqlcomm, ClsFunction.DataType.DataTable)
            Try
                Call TestVord()
                ' Outside mode 3 with SystemKh on, the financial year is chosen from the server
                ' date. Its first four characters are the Shamsi year, and among sal_mali rows
                ' whose shoro starts with that year, the one with the largest payan is taken.
                If set_narmafzar.NoeMali <> 3 And Fensaro.set_narmafzar.SystemKh = True Then
                    Dim sala As String = Mid(MiladiToShamsi(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
                    Dim dtab_mali As New DataTable
                    dtab_mali = objDbfunctions.FunQry("SELECT code,name,payan  FROM sal_mali where payan=( SELECT max(payan)  FROM sal_mali    where substring(shoro,1,4)='" & sala & "' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                    If dtab_mali.Rows.Count < 1 Then
                        ' If no year starts in the current Shamsi year, the fallback takes the row
                        ' with the largest payan of any year for the same organisation codes and
                        ' code_dy.
                        dtab_mali = objDbfunctions.FunQry("SELECT code,name,payan  FROM sal_mali where payan=( SELECT max(payan)  FROM sal_mali    where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                    End If

                    ' Column 1 is the year's name, shown in two labels and kept in NameSalmali.
                    ' Column 0 is its code, which becomes id_salmali for the rest of the handler.
                    ' With no row found, the previous year stays selected.
                    If dtab_mali.Rows.Count > 0 Then
                        ToolStripTextBox5.Text = "سال مالی :" & Trim(dtab_mali.Rows(0)(1).ToString)
                        ToolStripStatusLabel5.Text = "سال مالی :" & Trim(dtab_mali.Rows(0)(1).ToString)
                        NameSalmali = "سال مالی :" & Trim(dtab_mali.Rows(0)(1).ToString)
                        TextBox5.Text = Trim(dtab_mali.Rows(0)(0).ToString)
                        id_salmali = Val(dtab_mali.Rows(0)(0).ToString)
                    End If
                End If
                If set_narmafzar.NoeMali <> 3 And (Fensaro.set_narmafzar.SystemKh = True Or Fensaro.set_narmafzar.SystemKh7 = True) Then

                    Dim dtab_m99 As New DataTable
                    ' Looks for the treasury receive/pay account under group 1, code_k 51, in the
                    ' selected year. code_dy is fixed at '0' here, whatever the current code_dy
                    ' is.
                    dtab_m99 = objDbfunctions.FunQry("select name_m from moein_hasab  where   name_m=N'دریافت و پرداخت خزانه' and code_g=1 and code_k=51  and   salmali='" & id_salmali & "'    and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='0' ", ClsFunction.DataType.DataTable)

                    If dtab_m99.Rows.Count < 1 Then
                        dtab_m99 = objDbfunctions.FunQry("select max(code_m)  from  moein_hasab  where   code_g=1 and code_k=51  and   salmali='" & id_salmali & "'    and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='0' ", ClsFunction.DataType.DataTable)
                        Dim max99 As Integer = 0
                        Try
                            max99 = Val(dtab_m99.Rows(0)(0).ToString) + 1
                        Catch ex As Exception
                        End Try
                    End If
                End If

                ' All seven days have a case, so s2 always receives a day name before the date
                ' labels are built.
                Select Case dRemoteDate.DayOfWeek
                    Case DayOfWeek.Saturday
                        s2 = " شنبه"
                    Case DayOfWeek.Sunday
                        s2 = " یکشنبه"
                    Case DayOfWeek.Monday
                        s2 = " دوشنبه"
                    Case DayOfWeek.Tuesday
                        s2 = " سه شنبه"
                    Case DayOfWeek.Wednesday
                        s2 = " چهار شنبه"
                    Case DayOfWeek.Thursday
                        s2 = " پنج شنبه"
                    Case DayOfWeek.Friday
                        s2 = " جمعه"

                End Select
                Try
                    ' The day name and the Shamsi server date fill both date displays, and date_r
                    ' keeps the same date. If the conversion throws, the labels keep their
                    ' previous text.
                    ToolStripTextBox1.Text = s2 & " : " & MiladiToShamsi(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
                    ToolStripStatusLabel1.Text = s2 & " : " & MiladiToShamsi(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
                    date_r = MiladiToShamsi(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
                Catch ex As Exception
                End Try
                ' The Enabled state checked here is the one before the cheque check below. That
                ' check can disable this item afterwards without undoing the call made here.
                If تعریفدستهچکToolStripMenuItem.Enabled = True Then
                    calriro.Form_Tanzimat1.db_m_show()
                End If


                Dim dtt_fasl As New DataTable
                ' Without a samat row having h_v = '1' for the current organisation codes, the
                ' cost-centre menu and the related buttons are disabled. They are never re-enabled
                ' in this handler.
                dtt_fasl = objDbfunctions.FunQry(" select h_v from samat where h_v='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If dtt_fasl.Rows.Count < 1 Then
                    تعریفمراکزهزینهToolStripMenuItem.Enabled = False
                    ButtonItem44.Enabled = False
                    ButtonItem18.Enabled = False
                    ButtonItem18.Enabled = False
                    ButtonItem42.Enabled = False

                End If

                ' Without a samat row having h_ch = '1', cheque book definition and ButtonItem14
                ' are disabled.
                dtt_fasl = objDbfunctions.FunQry(" select h_ch from samat where h_ch='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                If dtt_fasl.Rows.Count < 1 Then
                    تعریفدستهچکToolStripMenuItem.Enabled = False
                    ButtonItem14.Enabled = False
                End If
                ToolStripStatusLabel3.Text = RTrim(set_data.name_karbar)

                If set_narmafzar.NoeMali = 3 Then
                    ' In mode 3 the merged current-credit view combines the two source views with
                    ' a FULL OUTER JOIN on the year, organisation and account keys. Each key
                    ' column comes from the first view when present and from the second otherwise,
                    ' so a key found in only one view still yields a single row. The amount
                    ' columns of both views sit side by side.
                    objDbfunctions.FunQry(" ALTER VIEW [dbo].[budje_baravard_eatabarat_jari_show]  AS  SELECT DISTINCT   CASE WHEN budje_baravard_eatabarat_jari_show_edari.salmali IS NOT NULL  THEN budje_baravard_eatabarat_jari_show_edari.salmali ELSE budje_baravard_eatabarat_jari_show_rostaye.salmali END AS salmali,   CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_a IS NOT NULL   THEN budje_baravard_eatabarat_jari_show_edari.code_a ELSE budje_baravard_eatabarat_jari_show_rostaye.code_a END AS code_a,     CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_sh IS NOT NULL      THEN budje_baravard_eatabarat_jari_show_edari.code_sh ELSE budje_baravard_eatabarat_jari_show_rostaye.code_sh END AS code_sh,       CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_b IS NOT NULL   THEN budje_baravard_eatabarat_jari_show_edari.code_b ELSE budje_baravard_eatabarat_jari_show_rostaye.code_b END AS code_b,      CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_da IS NOT NULL      THEN budje_baravard_eatabarat_jari_show_edari.code_da ELSE budje_baravard_eatabarat_jari_show_rostaye.code_da END AS code_da,   CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_dy IS NOT NULL    THEN budje_baravard_eatabarat_jari_show_edari.code_dy ELSE budje_baravard_eatabarat_jari_show_rostaye.code_dy END AS code_dy,   CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_g IS NOT NULL    THEN budje_baravard_eatabarat_jari_show_edari.code_g ELSE budje_baravard_eatabarat_jari_show_rostaye.code_g END AS code_g,   CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_m IS NOT NULL    THEN budje_baravard_eatabarat_jari_show_edari.code_m ELSE budje_baravard_eatabarat_jari_show_rostaye.code_m END AS code_m,     CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_t IS NOT NULL     THEN budje_baravard_eatabarat_jari_show_edari.code_t ELSE budje_baravard_eatabarat_jari_show_rostaye.code_t END AS code_t,    CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_hm IS NOT NULL       THEN budje_baravard_eatabarat_jari_show_edari.code_hm ELSE budje_baravard_eatabarat_jari_show_rostaye.code_hm END AS code_hm,   CASE WHEN budje_baravard_eatabarat_jari_show_edari.name_m IS NOT NULL   THEN budje_baravard_eatabarat_jari_show_edari.name_m ELSE budje_baravard_eatabarat_jari_show_rostaye.name_m END AS name_m,      CASE WHEN budje_baravard_eatabarat_jari_show_edari.code_ht IS NOT NULL     THEN budje_baravard_eatabarat_jari_show_edari.code_ht ELSE budje_baravard_eatabarat_jari_show_rostaye.code_ht END AS code_ht,       CASE WHEN budje_baravard_eatabarat_jari_show_edari.name_t IS NOT NULL     THEN budje_baravard_eatabarat_jari_show_edari.name_t ELSE budje_baravard_eatabarat_jari_show_rostaye.name_t END AS name_t, budje_baravard_eatabarat_jari_show_edari.mab_pishnadi_e,       budje_baravard_eatabarat_jari_show_edari.mab_mosavab_e, budje_baravard_eatabarat_jari_show_edari.mab_motamem_p_e, budje_baravard_eatabarat_jari_show_edari.mab_motamem_e,     budje_baravard_eatabarat_jari_show_rostaye.mab_pishnadi_r, budje_baravard_eatabarat_jari_show_rostaye.mab_mosavab_r, budje_baravard_eatabarat_jari_show_rostaye.mab_motamem_p_r,        budje_baravard_eatabarat_jari_show_rostaye.mab_motamem_r FROM            budje_baravard_eatabarat_jari_show_edari FULL OUTER JOIN  budje_baravard_eatabarat_jari_show_rostaye ON budje_baravard_eatabarat_jari_show_edari.code_t2 = budje_baravard_eatabarat_jari_show_rostaye.code_t2 AND    budje_baravard_eatabarat_jari_show_edari.code_g = budje_baravard_eatabarat_jari_show_rostaye.code_g AND      budje_baravard_eatabarat_jari_show_edari.code_m = budje_baravard_eatabarat_jari_show_rostaye.code_m AND       budje_baravard_eatabarat_jari_show_edari.code_t = budje_baravard_eatabarat_jari_show_rostaye.code_t AND     budje_baravard_eatabarat_jari_show_edari.salmali = budje_baravard_eatabarat_jari_show_rostaye.salmali AND      budje_baravard_eatabarat_jari_show_edari.code_a = budje_baravard_eatabarat_jari_show_rostaye.code_a AND      budje_baravard_eatabarat_jari_show_edari.code_sh = budje_baravard_eatabarat_jari_show_rostaye.code_sh AND    budje_baravard_eatabarat_jari_show_edari.code_b = budje_baravard_eatabarat_jari_show_rostaye.code_b AND     budje_baravard_eatabarat_jari_show_edari.code_da = budje_baravard_eatabarat_jari_show_rostaye.code_da AND     budje_baravard_eatabarat_jari_show_edari.code_dy = budje_baravard_eatabarat_jari_show_rostaye.code_dy", ClsFunction.DataType.DataTable)

                End If

                ' This repeats the code-110 visibility of the maintenance items, but is reached
                ' only if nothing earlier in the inner Try threw.
                If set_data.code = 110 Then
                    بازسازیکدحسابهاToolStripMenuItem.Visible = True
                    آپدیتکدینکToolStripMenuItem.Visible = True

                Else
                    بازسازیکدحسابهاToolStripMenuItem.Visible = False
                    آپدیتکدینکToolStripMenuItem.Visible = False
                End If

            Catch ex As Exception
            End Try
            ' Records that this user opened the form, with code '0', the final id_salmali and the
            ' organisation codes. One row is inserted on every load.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code.ToString & "','FormMali','0','" & id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
            set_data.LodesetDeh()

            ' User code 110 alone runs the two account setup routines, after LodesetDeh has run.
            If set_data.code = 110 Then
                SetHesabAsnadHogogi()
                SetHesab99Deh()
            End If

        Catch ex As Exception

        End Try

    End Sub


#End Region

End Class
