' Builds one unit's monthly social-security disk. TahyeaDisket refills a staging payroll table for
' the unit keyed by code_a, code_sh, code_b, code_da and code_dy, then resolves one workshop. It
' lists the insured staff for the year in t1 and the month in c1, and stops early when a record is
' missing. It then copies the DSKKAR00 and DSKWOR00 templates into an output folder and fills them
' through the Visual FoxPro OLE DB provider: one DSKWOR00 row per accepted person, then one
' DSKKAR00 header built from the loop's totals. Every early stop appends namedeh to tahiyeNamedy,
' and NoeTaki decides whether messages and the folder dialog appear. AddDbfParameters binds the
' values for both inserts.
Imports System.Data.OleDb

Partial Public Class G_Frm_M_ListBime2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' NoeTaki True means an interactive run: error boxes and the folder dialog are shown. False
    ''' runs silently into the default folder. namedeh is the label appended to tahiyeNamedy
    ''' whenever the run stops or the header insert fails, so a caller looping over several units
    ''' can gather the failures. The method returns nothing, and a caller can only detect failure by
    ''' reading tahiyeNamedy afterwards.
    ''' </summary>
    Private Sub TahyeaDisket(ByVal NoeTaki As Boolean, ByVal namedeh As String)


        Dim _Q_Delete As String
        Dim _Where_Kargah As String
        Dim _dt_Kargah_Show As DataTable
        ' The delete takes this unit's rows, so for it the staging table holds only this run's rows. Every
        ' later sum reads from it, so it must be refilled before those queries run.
        _Q_Delete = " delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
        Try
            ' FunQry is called with DataType.DataTable even for the delete and the inserts,
            ' because only the side effect matters here. Any error in the delete or the refill is
            ' swallowed, and the run goes on with whatever rows the staging table then holds.
            objDbfunctions.FunQry(_Q_Delete, ClsFunction.DataType.DataTable)
            ' CheckBox1 copies the stored rows of p_M_Mohasebe_Hogog for the chosen year and month
            ' unchanged. It is tested first, so it wins when both check boxes are ticked. Several
            ' later branches test "CheckBox2 and not CheckBox1" for exactly this reason.
            If CheckBox1.Checked Then
                objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_Hogog where sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & "  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            ElseIf CheckBox2.Checked Then
                ' CheckBox2 alone reads p_M_Mohasebe_Moavage_showFu with the arguments code_da,
                ' code_dy, 0, year and month. It sums magdar per person and item, stamps olaviat
                ' 1, and writes the chosen year and month into every row. Two source rows for the
                ' same person and item therefore become one staging row.
                objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select 1 as olaviat,code_estakhdam," & Val(t1.Text) & " as  sal_jari," & Val(c1.SelectedIndex + 1) & " as  mah_jari, code_p, name_amalkar, sum(magdar) as magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_Moavage_showFu('" & code_da & "','" & code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   group by  code_estakhdam, code_p, name_amalkar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy ", ClsFunction.DataType.DataTable)
            Else
                ' With neither box ticked, rows come from p_M_Mohasebe_HogogShowKoliFu with the
                ' same five arguments, and the function's own olaviat, year and month columns are
                ' kept.
                objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from  p_M_Mohasebe_HogogShowKoliFu('" & code_da & "','" & code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            End If
        Catch ex As Exception

        End Try

        ' The header fields are cleared before any check, so a run that stops below leaves them
        ' empty rather than holding the previous unit's values.
        ShKarkah = ""
        NameKarfarma = ""
        Adreess = ""
        Sbimebikari = 0
        SbimeKarfarma = 0
        Sbimekarkar = 0
        tadatadmard = 0
        tadadzan = 0
        jammazamazamashmolbadastmozd = 0

        Try
            ' Bime1 collects one display row per written person in the loop. Clearing it here
            ' keeps rows from an earlier run or unit out of this one. A missing table only throws
            ' into the empty Catch.
            DataSetBime.Tables("Bime1").Clear()
        Catch ex As Exception

        End Try
        Try
        Catch ex As Exception

        End Try
        _Where_Kargah = ""

        _Where_Kargah = ""
        _dt_Kargah_Show = New DataTable
        ' A typed workshop number narrows the lookup only while ChAll is unticked. Single quotes
        ' are doubled so the number stays inside its SQL literal. The same typed text also names
        ' the output subfolder at 184 and enables the staff filters at 103.
        If TextboxX_fensaroAll1.Text.Trim <> "" And ChAll.Checked = False Then
            _Where_Kargah = " shomare_kargah='" & TextboxX_fensaroAll1.Text.Trim.Replace("'", "''") & "'  and "
        End If
        '---- پیدا کردن کد کارگاه
        _dt_Kargah_Show = objDbfunctions.FunQry("SELECT shomare_kargah,name_kargah,code_kargah  from p_kargah_show  where  " & _Where_Kargah & " code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by code_kargah", ClsFunction.DataType.DataTable)
        ' _Where_Kargah becomes a code_kargah only when exactly one workshop matches. Any
        ' other count leaves it empty and the run stops below.
        If _dt_Kargah_Show.Rows.Count = 1 Then
            ' Column 2 is code_kargah in the select list. From here on, _Where_Kargah holds a
            ' workshop code rather than a WHERE fragment, and that code is compared with
            ' code_taminejtemai in the filters built at 105 to 107.
            _Where_Kargah = Trim(_dt_Kargah_Show.Rows(0).Item(2).ToString)
        Else
            _Where_Kargah = ""
        End If
        If _Where_Kargah = "" Then
            ' Only an interactive run shows the box. A silent run just records namedeh and
            ' returns, as every later stop does.
            If NoeTaki = True Then
                Pmsgbox.ShowMessage(1, "لطفا  کارگاه مورد نظر را انتخاب  نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ' Names are joined with " ، ". Starting from an empty tahiyeNamedy, a failing "A"
            ' gives "A", and a later failing "B" gives "A ، B".
            If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
            Exit Sub
        End If

        Dim _dt_Kargah_Show_1row As New DataTable
        Dim _Where_Bime As String = ""

        _Where_Bime = ""
        ' This is the same workshop filter as at 52, but written to follow an existing condition,
        ' so it begins with "and" instead of ending with it.
        If TextboxX_fensaroAll1.Text.Trim <> "" And ChAll.Checked = False Then
            _Where_Bime = " and shomare_kargah='" & TextboxX_fensaroAll1.Text.Trim.Replace("'", "''") & "'   "
        End If
        '---- پیدا کردن کد کارگاه
        _dt_Kargah_Show_1row = objDbfunctions.FunQry("SELECT top(1) shomare_kargah,name_kargah,radif_peyman,name_karfarma,address,nerkhe_hage_bime,name_shobe from p_kargah_show where geyre_faal<>'1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & _Where_Bime & "  order by code_kargah  DESC ", ClsFunction.DataType.DataTable)
        ' The header row is the active workshop (geyre_faal not '1') with the highest code_kargah,
        ' optionally narrowed by the typed number. It may differ from the single match found at 60
        ' when no number is typed. If no active workshop exists, the run stops before any file is
        ' touched.
        If _dt_Kargah_Show_1row.Rows.Count < 1 Then
            If NoeTaki = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات کارگاه تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
            Exit Sub
        End If
        ' name_shobe, ShKarkah, NameKarfarma and Adreess are form fields filled from the header
        ' row. The DBF header itself reads the same columns again from _dt_Kargah_Show_1row at 399
        ' to 405.
        name_shobe = _dt_Kargah_Show_1row.Rows(0).Item("name_shobe").ToString.Trim

        ShKarkah = _dt_Kargah_Show_1row.Rows(0).Item("shomare_kargah").ToString.Trim
        NameKarfarma = _dt_Kargah_Show_1row.Rows(0).Item("name_karfarma").ToString.Trim
        Adreess = _dt_Kargah_Show_1row.Rows(0).Item("address").ToString.Trim

        Dim _Dt_All_Prsnel2NoeBime2NoeKar As New DataTable


        Dim _Where_Avali As String = ""
        Dim _Where_sani As String = ""
        Dim _Where_Salsi As String = ""

        Dim _Q_Prsnel_Ast_Bime_Bedone_shode_taghir As String

        ' The three staff filters are built only when a workshop number is typed, whether or not
        ' ChAll is ticked. Each keeps people who have an order whose sh_hokm appears in
        ' p_Ev_Ahkam_Sayer with code_taminejtemai equal to the resolved code_kargah. The copies
        ' differ only in the outer alias (a, b, c), so each fits one union branch below.
        If TextboxX_fensaroAll1.Text.Trim <> "" Then

            ' _Where_Avali filters code_p through alias a. Besides the first union branch, it is
            ' appended to every sum query that uses alias a, so all totals follow the same staff
            ' set.
            _Where_Avali = "  and code_p in (select code_p from p_Ev_Ahkam_Moshakhasat where  a.code_p=code_p  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  sh_hokm in (select sh_hokm  from p_Ev_Ahkam_Sayer  where a.code_p=code_p  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_taminejtemai='" & _Where_Kargah & "' )) "
            ' _Where_sani and _Where_Salsi filter olaviat rather than code_p. They keep an order
            ' row only if its olaviat belongs to one of the person's orders tied to the workshop.
            _Where_sani = "  and olaviat in (select olaviat from p_Ev_Ahkam_Moshakhasat where  b.code_p=code_p  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  sh_hokm in (select sh_hokm  from p_Ev_Ahkam_Sayer  where b.code_p=code_p  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_taminejtemai='" & _Where_Kargah & "' )) "
            _Where_Salsi = "  and olaviat in (select olaviat from p_Ev_Ahkam_Moshakhasat where  c.code_p=code_p  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  sh_hokm in (select sh_hokm  from p_Ev_Ahkam_Sayer  where c.code_p=code_p  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_taminejtemai='" & _Where_Kargah & "' )) "
        End If
        ' When te2 is not empty, every filter also requires code_estakhdam to equal Val(te1.Text),
        ' written as a quoted text value. For example, te1 "12" adds code_estakhdam='12'. The
        ' filters stay empty strings when neither condition holds, so the queries simply gain
        ' nothing.
        If te2.Text.Trim <> "" Then
            _Where_Avali += " and  code_estakhdam='" & Val(te1.Text) & "'   "
            _Where_sani += " and  code_estakhdam='" & Val(te1.Text) & "'   "
            _Where_Salsi += " and  code_estakhdam='" & Val(te1.Text) & "'   "
        End If

        ' First union branch, tag 1: people in the staging table with a positive magdar on any of
        ' the three insurance items (worker share, employer share, unemployment insurance) for the
        ' chosen year and month. date_ejra is empty here. The third column is the tag that later
        ' checks compare with 1 before demanding daily and monthly wage rows.
        _Q_Prsnel_Ast_Bime_Bedone_shode_taghir = "select DISTINCT code_p,olaviat,1,'' as date_ejra from      p_M_Mohasebe_HogogShowKoliFuShow      as a where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString() & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری')  " & _Where_Avali
        ' Tag 0: people whose latest order (highest olaviat) is the medical-leave order, effective
        ' on or before day 01 of the chosen month. The date is built as year/month/01 text and
        ' compared as text, so its format must match date_ejra's. UNION removes only identical
        ' rows, so one person can appear under two tags.
        _Q_Prsnel_Ast_Bime_Bedone_shode_taghir = _Q_Prsnel_Ast_Bime_Bedone_shode_taghir & " union select code_p,olaviat,0,'' as date_ejra from p_Ev_Ahkam_Moshakhasat as b where    name_hokm=N'حکم مرخصی پزشکی'   and  date_ejra<='" & t1.Text.Trim().Replace("'", "''") & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/01' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  olaviat in(select max(olaviat) from p_Ev_Ahkam_Moshakhasat  where    b.code_p=code_p  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ) " & _Where_sani
        ' Tag 2: people with a noe_bime=0 insurance header whose latest order is the
        ' end-of-service order dated exactly day 01 of the month, and who have a p_Ev_Ahkam_Sayer
        ' row with chek_taminejtemai='1'. Only this branch returns a real date_ejra, which becomes
        ' the end-date fallback at 487.
        _Q_Prsnel_Ast_Bime_Bedone_shode_taghir = _Q_Prsnel_Ast_Bime_Bedone_shode_taghir & " union select code_p,olaviat,2, date_ejra from p_Ev_Ahkam_Moshakhasat as c where  code_p in(select code_p from p_ep_bime_sarbarg where noe_bime=0      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ) and    name_hokm=N'حکم پایان خدمت' and  date_ejra='" & t1.Text.Trim().Replace("'", "''") & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/01' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  olaviat in(select max(olaviat) from p_Ev_Ahkam_Moshakhasat  where    c.code_p=code_p  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )  and  code_p in(select top(1)  code_p from p_Ev_Ahkam_Sayer  where chek_taminejtemai='1' and    c.code_p=code_p  and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY sh_hokm DESC  ) " & _Where_Salsi
        _Dt_All_Prsnel2NoeBime2NoeKar = objDbfunctions.FunQry(_Q_Prsnel_Ast_Bime_Bedone_shode_taghir, ClsFunction.DataType.DataTable)
        ' An empty list means nobody is insured for the month. The run stops before any folder or
        ' file is created.
        If _Dt_All_Prsnel2NoeBime2NoeKar.Rows.Count < 1 Then
            If NoeTaki = True Then
                Pmsgbox.ShowMessage(1, "برای پرسنلی که مشمول بیمه باشد حقوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
            Exit Sub
        End If

        Dim ii As Integer = 0
        Dim _dt_etlate_persnel As DataTable
        Dim _Prsnel1_ro As String = ""
        Dim _Prsnel_shogl As String = ""
        Dim _dt_datapersnel As DataTable
        ' This pass checks every listed person before anything is written. The messages can then
        ' name everyone at once: people 101 and 205 missing data give "101 ، 205". Two separate
        ' lists are kept: incomplete identity data, and a missing job name.
        For ii = 0 To _Dt_All_Prsnel2NoeBime2NoeKar.Rows.Count - 1

            _dt_etlate_persnel = New DataTable

            ' A person counts as incomplete when any one of four fields has its empty marker: an
            ' empty name_padar or tarikh_tavalod, or a code_shahr_sodor or sh_shanasname of '0'.
            ' Matching people only need to exist in the result; the fields themselves are not read
            ' here.
            _dt_etlate_persnel = objDbfunctions.FunQry("select code_p from p_etlate_persnel where code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(ii).Item(0).ToString) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and (name_padar='' or code_shahr_sodor='0' or tarikh_tavalod='' or  sh_shanasname='0' ) ", ClsFunction.DataType.DataTable)
            If _dt_etlate_persnel.Rows.Count > 0 Then
                If _Prsnel1_ro = "" Then _Prsnel1_ro = Trim(_dt_etlate_persnel.Rows(0).Item(0).ToString) Else _Prsnel1_ro = _Prsnel1_ro & " ، " & Trim(_dt_etlate_persnel.Rows(0).Item(0).ToString)
            End If

            ' The LEFT OUTER JOIN keeps orders whose code_shogle has no p_shogl row. Their
            ' name_shogl comes back NULL, which "is null" catches together with empty names, so
            ' both count as a missing job.
            _dt_datapersnel = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.date_estakhdam, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(ii).Item(0).ToString) & "'      and p_Ev_Ahkam_Moshakhasat.code_a='" & code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & code_dy & "'  and p_Ev_Ahkam_Moshakhasat.olaviat in (select max( olaviat) from p_Ev_Ahkam_Moshakhasat as bb where  code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(ii).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )   and (p_shogl.name_shogl='' or p_shogl.name_shogl is null) ", ClsFunction.DataType.DataTable)
            If _dt_datapersnel.Rows.Count > 0 Then
                If _Prsnel_shogl = "" Then _Prsnel_shogl = Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(ii).Item(0).ToString) Else _Prsnel_shogl = _Prsnel_shogl & " ، " & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(ii).Item(0).ToString)
            End If

        Next
        ' Identity gaps are reported before job gaps. When both exist, only the first message
        ' appears and the run stops.
        If _Prsnel1_ro <> "" Then
            If NoeTaki = True Then
                Pmsgbox.ShowMessage(1, "برای پرسنل " + _Prsnel1_ro + "  اطلاعات پرسنلی بصورت کامل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
            Exit Sub
        End If
        If _Prsnel_shogl <> "" Then
            If NoeTaki = True Then
                Pmsgbox.ShowMessage(1, "برای پرسنل " + _Prsnel_shogl + " شغل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
            Exit Sub
        End If

        ' nameHesab is either empty or a backslash plus a folder name, so concatenating it to
        ' set_data.buffer\Bime gives either Bime itself or one subfolder of it.
        Dim nameHesab As String = ""
        ' With NoeMali = 3, the folder is named after the dehyari when Combobox_fensaro1 is
        ' at index 1, and after the first workshop number otherwise.
        If NoeMali = 3 Then

            Dim _dt_datalist As New DataTable
            _dt_datalist = objDbfunctions.FunQry("select name_dy from dehyari where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If Combobox_fensaro1.SelectedIndex = 1 Then
                ' Rows(0) assumes the dehyari table has a row for this unit.
                nameHesab = "\" + _dt_datalist.Rows(0).Item(0).ToString.Trim
            Else
                ' Column 0 is shomare_kargah. _dt_Kargah_Show reaches this line only after it held
                ' exactly one row, so Rows(0) is the resolved workshop.
                nameHesab = "\" + Trim(_dt_Kargah_Show.Rows(0).Item(0).ToString)

            End If
            Try
                ' CreateDirectory does nothing when the folder already exists, and any other error
                ' is swallowed, so the dialog below may start on a path that does not exist.
                IO.Directory.CreateDirectory(set_data.buffer + "\Bime" & nameHesab)
            Catch ex As Exception

            End Try
        Else
            ' Outside NoeMali 3, the subfolder is the typed workshop number verbatim, or none when
            ' the box is empty.
            If Me.TextboxX_fensaroAll1.Text.Trim = "" Then
                nameHesab = ""
            Else
                nameHesab = "\" + Me.TextboxX_fensaroAll1.Text.Trim
            End If
            Try
                IO.Directory.CreateDirectory(set_data.buffer + "\Bime" & nameHesab)
            Catch ex As Exception

            End Try
        End If



        ' SelectedPath is set before any ShowDialog. On a silent run the dialog never opens, so
        ' every file goes under the default set_data.buffer\Bime path. On an interactive run the
        ' user may pick any folder, and a Cancel stops the run.
        Dim _folderDiskez As New System.Windows.Forms.FolderBrowserDialog
        _folderDiskez.SelectedPath = (set_data.buffer + "\Bime" & nameHesab)
        If NoeTaki = False Then
        Else
            If _folderDiskez.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
                Exit Sub
            End If
        End If




        Try
            ' The month folder name is the trimmed year text followed directly by set_mah of the
            ' month, with no separator. Every later copy, delete and connection path rebuilds
            ' exactly this name, so those expressions must change together.
            IO.Directory.CreateDirectory(_folderDiskez.SelectedPath + "\" & t1.Text.Trim + G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString)
        Catch ex As Exception

        End Try
        Try
            ' Old DBFs are deleted first because File.Copy without the overwrite flag throws when
            ' the target exists, and that throw would be swallowed. Without this delete, a
            ' previous month's file would stay in place and receive the new rows.
            IO.File.Delete(_folderDiskez.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\DSKKAR00.DBF")
        Catch ex As Exception

        End Try
        Try
            IO.File.Delete(_folderDiskez.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\DSKWOR00.DBF")

        Catch ex As Exception

        End Try
        ' For Combobox_fensaro1 index 1, the templates are filled in buffer\Bime\CoodeTest
        ' and copied to the chosen folder at the end. Otherwise they are copied straight into
        ' the chosen folder and filled there.
        If Combobox_fensaro1.SelectedIndex = 1 Then
            Try

                IO.Directory.CreateDirectory(set_data.buffer & "\Bime\CoodeTest")

            Catch ex As Exception

            End Try
            Try
                ' The staging copies in CoodeTest are deleted for the same reason, so each run
                ' starts from a fresh template.
                IO.File.Delete(set_data.buffer & "\Bime\CoodeTest\DSKKAR00.DBF")
            Catch ex As Exception

            End Try
            Try
                IO.File.Delete(set_data.buffer & "\Bime\CoodeTest\DSKWOR00.DBF")

            Catch ex As Exception

            End Try
            Try

                ' Both templates come from set_data.buffer\Temporary\Bime. A missing template is
                ' only swallowed, and the failure shows up later when the connection opens or the
                ' insert runs.
                System.IO.File.Copy(set_data.buffer & "\Temporary\Bime\DSKKAR00.DBF", set_data.buffer & "\Bime\CoodeTest\DSKKAR00.DBF")
            Catch ex As Exception

            End Try
            Try
                System.IO.File.Copy(set_data.buffer & "\Temporary\Bime\DSKWOR00.DBF", set_data.buffer & "\Bime\CoodeTest\DSKWOR00.DBF")
            Catch ex As Exception

            End Try
        Else


            Try

                ' In this mode the freshly copied templates in the month folder are the files the
                ' inserts write to directly.
                System.IO.File.Copy(set_data.buffer & "\Temporary\Bime\DSKKAR00.DBF", _folderDiskez.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\DSKKAR00.DBF")

            Catch ex As Exception

            End Try

            Try

                System.IO.File.Copy(set_data.buffer & "\Temporary\Bime\DSKWOR00.DBF", _folderDiskez.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\DSKWOR00.DBF")

            Catch ex As Exception

            End Try
        End If

        ' With the Visual FoxPro provider, Data Source is a folder and each DBF in it is a table.
        ' "Insert Into DSKKAR00" and "Insert Into DSKWOR00" therefore address the two copied
        ' files. The trailing backslash keeps the folder form.
        Dim _CONN_Data As New OleDbConnection(" Provider=VFPOLEDB.1;Data Source=" & _folderDiskez.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\;")
        If Combobox_fensaro1.SelectedIndex = 1 Then
            ' With index 1, the connection is pointed at the staging folder instead, so the month
            ' folder is only reached by the copies at 764.
            _CONN_Data.ConnectionString = " Provider=VFPOLEDB.1;Data Source=" & set_data.buffer & "\Bime\CoodeTest\;"
        End If

        Try
            ' A failed open stops the run, and the connection is not used further. The month
            ' folder and the copied templates stay on disk.
            _CONN_Data.Open()

        Catch ex As Exception
            If NoeTaki = True Then

                MessageBox.Show(ex.Message.ToString)
            End If

            If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
            Exit Sub
        End Try


        Dim _dt_keradkard_moasser As New DataTable
        ' This is the unit's total of the effective-working-days item, over everyone paid an
        ' insurance item. A SUM without GROUP BY yields one row, NULL when nothing matches, and
        ' Val of the NULL's empty text gives 0. Its value is frozen into the DSKKAR00 text at 397,
        ' before the loop reuses this variable per person.
        _dt_keradkard_moasser = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'کارکرد موثر' and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & _Where_Avali, ClsFunction.DataType.DataTable)
        ' Days become 0 when no row comes back, or when CheckBox2 alone is ticked under NoeMali 1.
        ' The same rule is applied per person at 491.
        If _dt_keradkard_moasser.Rows.Count < 1 Or ((CheckBox2.Checked And CheckBox1.Checked = False) And NoeMali = 1) Then
            _dt_keradkard_moasser = objDbfunctions.FunQry(" select 0", ClsFunction.DataType.DataTable)
        Else
            ' Under NoeMali 3, days are summed per person instead. A person whose latest order has
            ' NoeKar above 0 and who has more than 15 and fewer than 20 days counts as 15; anyone
            ' else counts Int of their days. For example, 17 days with NoeKar 2 adds 15, 20 days
            ' adds 20, and 16.5 days with NoeKar 0 adds 16. A person with no order row adds
            ' nothing.
            If NoeMali = 3 Then
                Dim jammohasebebime2rooz As Integer
                jammohasebebime2rooz = 0
                _dt_keradkard_moasser = objDbfunctions.FunQry(" select sum(magdar) ,code_p  from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'کارکرد موثر' and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & _Where_Avali & "  group by code_p  ", ClsFunction.DataType.DataTable)
                Dim icr As Integer = 0
                For icr = 0 To _dt_keradkard_moasser.Rows.Count - 1
                    Dim datatable1ro As New DataTable
                    datatable1ro = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.NoeKar, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(_dt_keradkard_moasser.Rows(icr).Item(1).ToString) & "'      and p_Ev_Ahkam_Moshakhasat.code_a='" & code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & code_dy & "'  and   p_Ev_Ahkam_Moshakhasat.olaviat in (select max( olaviat) from p_Ev_Ahkam_Moshakhasat as bb where  code_p='" & Trim(_dt_keradkard_moasser.Rows(icr).Item(1).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )  ", ClsFunction.DataType.DataTable)
                    If datatable1ro.Rows.Count > 0 Then
                        If Val(datatable1ro.Rows(0).Item(0).ToString) > 0 And Val(_dt_keradkard_moasser.Rows(icr).Item(0).ToString) > 15 And Val(_dt_keradkard_moasser.Rows(icr).Item(0).ToString) < 20 Then
                            jammohasebebime2rooz = jammohasebebime2rooz + 15
                        Else
                            jammohasebebime2rooz = jammohasebebime2rooz + Int(Val(_dt_keradkard_moasser.Rows(icr).Item(0).ToString))
                        End If

                    End If

                Next
                ' The total is wrapped in a one-row select, so the rest of the method can keep
                ' reading Rows(0).Item(0) whichever branch ran.
                _dt_keradkard_moasser = objDbfunctions.FunQry(" select " & jammohasebebime2rooz & "", ClsFunction.DataType.DataTable)
            End If
        End If

        Dim _dt_dastdemozd_roz As New DataTable
        _dt_dastdemozd_roz = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'دستمزد روزانه' and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & _Where_Avali, ClsFunction.DataType.DataTable)
        If _dt_dastdemozd_roz.Rows.Count < 1 Then

            If Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(ii).Item(2).ToString) = 1 Then
                If NoeTaki = True Then
                    Pmsgbox.ShowMessage(1, "برای مزایا دستمزد روزانه انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
                If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
                Exit Sub
            Else
                ' "select 0 from p_M_Mohasebe_Hogog" returns one 0 per row of that table, so
                ' Rows(0) reads 0 whenever the table is not empty.
                _dt_dastdemozd_roz = objDbfunctions.FunQry(" select 0 from p_M_Mohasebe_Hogog", ClsFunction.DataType.DataTable)
            End If
        Else

        End If
        Dim _dt_jammazaya As New DataTable
        ' Under NoeMali 3, the wage total is computed by the server as daily wage times days. For
        ' example, 500000 * 15 gives 7500000.
        If NoeMali = 3 Then
            _dt_jammazaya = objDbfunctions.FunQry(" select " & _dt_dastdemozd_roz.Rows(0).Item(0).ToString + " * " & _dt_keradkard_moasser.Rows(0).Item(0).ToString + "  ", ClsFunction.DataType.DataTable)
        Else
            ' Otherwise the total is the sum of the monthly-wage item over everyone paid an
            ' insurance item.
            _dt_jammazaya = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'دستمزد ماهانه' and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & _Where_Avali, ClsFunction.DataType.DataTable)
            ' CheckBox2 alone replaces that total with staging items whose latest
            ' p_av_mazaya_khososiat row (highest code_makhfi) for the employment code has bime=1.
            ' The item must also have a latest row with estegrar=1. The second test also matches
            ' code_dy.
            If (CheckBox2.Checked And CheckBox1.Checked = False) Then
                _dt_jammazaya = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) )   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam and estegrar=1 and   code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where   bb.code_dy=code_dy and  bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya   ) ) and code_p in(  select  code_p from      p_M_Mohasebe_Hogog      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & _Where_Avali, ClsFunction.DataType.DataTable)
            End If
        End If

        Dim _dt_BimeShodeh As New DataTable
        Dim _dt_BimeShodeh1 As New DataTable
        ' The unit's insured base comes from one of two sources. With CheckBox2 alone, it sums
        ' items flagged bime=1. Otherwise it sums noe_amalkar 'bime_masmolAsli', and the
        ' insurable-item query is used only when that first query returns no rows at all. The
        ' chosen table feeds jammazamazamashmolbadastmozd at 372.
        If (CheckBox2.Checked And CheckBox1.Checked = False) Then
            _dt_BimeShodeh = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) ) and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & _Where_Avali, ClsFunction.DataType.DataTable)
            If _dt_BimeShodeh.Rows.Count < 1 Then
                _dt_BimeShodeh.Rows.Add(0)
            End If
        Else

            _dt_BimeShodeh = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  noe_amalkar=N'bime_masmolAsli' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where   sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & _Where_Avali, ClsFunction.DataType.DataTable)
            If _dt_BimeShodeh.Rows.Count < 1 Then
                _dt_BimeShodeh = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'مشمول بیمه' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & _Where_Avali, ClsFunction.DataType.DataTable)
                If _dt_BimeShodeh.Rows.Count < 1 Then
                    _dt_BimeShodeh.Rows.Add(0)
                End If
            End If
        End If

        ' isnull turns an empty sum into 0, so this insurable-wage total never comes back NULL.
        ' CheckBox2 alone switches it to the bime=1 items, as above.
        _dt_BimeShodeh1 = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'مشمول بیمه' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & _Where_Avali, ClsFunction.DataType.DataTable)
        If (CheckBox2.Checked And CheckBox1.Checked = False) Then
            _dt_BimeShodeh1 = objDbfunctions.FunQry(" select isnull(sum(magdar),0) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) )  and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & _Where_Avali, ClsFunction.DataType.DataTable)
        End If

        ' This form field reads only the first row. The added zero rows matter only when a query
        ' returned nothing.
        jammazamazamashmolbadastmozd = Val(_dt_BimeShodeh.Rows(0).Item(0).ToString)

        Dim _dt_mazayamashmoldahadastmozd As New DataTable
        ' The unit totals of the total-benefits item and the three insurance items all use the
        ' same staging filter.
        _dt_mazayamashmoldahadastmozd = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'جمع مزایا' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & _Where_Avali, ClsFunction.DataType.DataTable)
        Dim _dt_BimeShodesahbimekarkar As New DataTable
        _dt_BimeShodesahbimekarkar = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'بیمه تامین اجتماعی سهم کارگر'  and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری')) " & _Where_Avali, ClsFunction.DataType.DataTable)
        Dim _dt_BimeShodesahbimekarfarma As New DataTable
        _dt_BimeShodesahbimekarfarma = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow      as a where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری'))  " & _Where_Avali, ClsFunction.DataType.DataTable)
        Dim _dt_BimeShode_bimekarkar As New DataTable
        _dt_BimeShode_bimekarkar = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'بیمه بیکاری'  and code_p in(  select  code_p from      p_M_Mohasebe_HogogShowKoliFuShow      where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and magdar>'0'  and(name_amalkar=N'بیمه تامین اجتماعی سهم کارگر' or name_amalkar=N'بیمه تامین اجتماعی سهم کارفرما' or name_amalkar=N'بیمه بیکاری')) " & _Where_Avali, ClsFunction.DataType.DataTable)

        ' Unemployment, employer and worker shares are copied into the form fields from these unit
        ' totals, before the loop reassigns some of the same tables per person.
        Sbimebikari = Val(_dt_BimeShode_bimekarkar.Rows(0).Item(0).ToString)
        SbimeKarfarma = Val(_dt_BimeShodesahbimekarfarma.Rows(0).Item(0).ToString)
        Sbimekarkar = Val(_dt_BimeShodesahbimekarkar.Rows(0).Item(0).ToString)

        Dim _queryBime2 As String = ""
        Dim _queryBime1 As String = ""
        Dim _BimeBimeKarkar As Double
        Dim _BimeBimeKarfarma As Double
        Dim _jamBime As Double
        _BimeBimeKarkar = 0
        _BimeBimeKarfarma = 0
        _jamBime = 0

        ' The DSKKAR00 text mixes three kinds of values. "?" markers are bound from _paramsBime1.
        ' Literals fix the month (c1 index + 1) and two flags. Word tokens such as
        ' dt_karkonanCount and SumMazayaMahR stand for totals that exist only after the loop and
        ' are swapped in by Replace at 748.
        _queryBime1 = "Insert Into DSKKAR00 Values (?, ?, "
        ' Two values are fixed into the text here rather than at 748: the unit's days, truncated
        ' with Int, and the unemployment total. For example, 312.5 days becomes "312". The seven
        ' "?" markers take, in order, workshop number, workshop name, employer, address, year,
        ' rate and contract row.
        _queryBime1 += "?, ?,0,?," & (Val(c1.SelectedIndex) + 1).ToString & ",'1','0',dt_karkonanCount," & Int(Val(_dt_keradkard_moasser.Rows(0).Item(0).ToString)).ToString & ",dt_ُSumdastmozdeR,dt_ُSumdastmozdeM,SumMazayaMahR,DastmozdeMazaya,MashmolVaGMashmol,dt_BimeKarkar,dt_BimeKarfarma," & Val(_dt_BimeShode_bimekarkar.Rows(0).Item(0).ToString) & ",?,0,0,?)"
        Dim _paramsBime1 As New System.Collections.Generic.List(Of Object)
        _paramsBime1.Add(_dt_Kargah_Show_1row.Rows(0).Item("shomare_kargah").ToString.Trim)
        ' ConvertToDos gets a width per field: 30 for the names and 40 for the address. The
        ' converted text is bound as a parameter, so no quoting is needed.
        _paramsBime1.Add(ConvertBimeh.ConvertToDos(_dt_Kargah_Show_1row.Rows(0).Item("name_kargah").ToString.Trim, 30))
        _paramsBime1.Add(ConvertBimeh.ConvertToDos(_dt_Kargah_Show_1row.Rows(0).Item("name_karfarma").ToString.Trim, 30))
        _paramsBime1.Add(ConvertBimeh.ConvertToDos(_dt_Kargah_Show_1row.Rows(0).Item("address").ToString.Trim, 40))
        ' Mid from position 3 drops the first two characters of the year: "1402" becomes "02", and
        ' Val gives 2. The same value is bound into every DSKWOR00 row at 687.
        _paramsBime1.Add(Val(Mid(t1.Text.Trim, 3)))
        _paramsBime1.Add(Val(_dt_Kargah_Show_1row.Rows(0).Item("nerkhe_hage_bime").ToString.Trim))
        _paramsBime1.Add(_dt_Kargah_Show_1row.Rows(0).Item("radif_peyman").ToString.Trim)
        Dim tedad_karkonan As Double
        tedad_karkonan = 0
        Dim SumDastmozeM1 As Double
        SumDastmozeM1 = 0
        Dim jammazayaR As Double
        jammazayaR = 0
        Dim _Sumbime_Shode_Mazaya As Double
        _Sumbime_Shode_Mazaya = 0
        Dim _Sumdastmozde_R As Double
        _Sumdastmozde_R = 0
        Dim _SumDastmozde_M As Double
        _SumDastmozde_M = 0
        Dim i As Integer
        ' Each person listed at 118 is handled once. Only people who reach the end of the inner
        ' Try get a DSKWOR00 row, a Bime1 row and a count. Any exception outside the inner Try's
        ' own handlers ends in the outer Catch, which skips the person silently.
        For i = 0 To _Dt_All_Prsnel2NoeBime2NoeKar.Rows.Count - 1
            Try
                _queryBime2 = ""
                Dim _dt_shomare_bime As DataTable

                ' A person with no noe_bime=0 insurance header is skipped by Continue For, with no
                ' row and no count. A person who has headers, all with an empty or NULL
                ' shomare_daftarche, stops the whole run.
                _dt_shomare_bime = objDbfunctions.FunQry("select shomare_daftarche from p_ep_bime_sarbarg where noe_bime=0  and  code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                If _dt_shomare_bime.Rows.Count > 0 Then
                    _dt_shomare_bime = objDbfunctions.FunQry("select shomare_daftarche from p_ep_bime_sarbarg where noe_bime=0 and  shomare_daftarche<>'' and shomare_daftarche is not null and  code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If _dt_shomare_bime.Rows.Count < 1 Then
                        If NoeTaki = True Then
                            Pmsgbox.ShowMessage(1, "برای برخی از پرسنل شماره بیمه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                        If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
                        _CONN_Data.Close()
                        Exit Sub
                    End If

                Else
                    Continue For
                End If


                Dim _dt_sum_dastmozd_persnel1 As New DataTable
                ' This is the person's monthly-wage total. A tag-1 person (paid insurance items)
                ' must have one that is not 0. A missing row or a zero sum stops the run, while
                ' tag 0 and tag 2 people may have none.
                _dt_sum_dastmozd_persnel1 = objDbfunctions.FunQry(" select sum(magdar) from      p_M_Mohasebe_Hogog     as a  where  code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'دستمزد ماهانه' " & _Where_Avali, ClsFunction.DataType.DataTable)
                If _dt_sum_dastmozd_persnel1.Rows.Count > 0 Then
                    If Val(_dt_sum_dastmozd_persnel1.Rows(0).Item(0).ToString) = 0 And Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(2).ToString) = 1 Then
                        If NoeTaki = True Then
                            Pmsgbox.ShowMessage(1, "برای برخی پرسنل دستمزد روزانه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                        If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
                        _CONN_Data.Close()
                        Exit Sub
                    End If
                Else
                    If Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(2).ToString) = 1 Then
                        If NoeTaki = True Then
                            Pmsgbox.ShowMessage(1, "برای برخی پرسنل دستمزد روزانه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                        If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
                        _CONN_Data.Close()
                        Exit Sub
                    End If

                End If

                Dim _dt_etlate_persnel_vit_name_hokm As DataTable

                ' Rows(0) of this view is read without a count check. A person missing from it
                ' throws at 551, and the outer Catch skips that person without a file row.
                _dt_etlate_persnel_vit_name_hokm = objDbfunctions.FunQry("select * from p_etlate_persnel_show where code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                ' Nationality starts as the literal for Iranian and is replaced by meliat from
                ' p_Ep_sayer when a row exists. That lookup filters on code_p alone.
                Dim stringJansiat As String = "ایرانی"
                Dim _Da_EtlatPersnel2 As DataTable
                _Da_EtlatPersnel2 = objDbfunctions.FunQry("SELECT  meliat from p_Ep_sayer where code_p ='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "' ", ClsFunction.DataType.DataTable)
                If _Da_EtlatPersnel2.Rows.Count > 0 Then
                    stringJansiat = Trim(_Da_EtlatPersnel2.Rows(0).Item(0).ToString)
                End If

                ' The job and hiring data come from the person's latest order, the same row the
                ' check at 141 inspected. _dt_datapersnel from the check pass is overwritten here.
                _dt_datapersnel = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.date_estakhdam, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and p_Ev_Ahkam_Moshakhasat.code_a='" & code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & code_dy & "'  and   p_Ev_Ahkam_Moshakhasat.olaviat in (select max( olaviat) from p_Ev_Ahkam_Moshakhasat as bb where  code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )  ", ClsFunction.DataType.DataTable)
                Dim _date_pa_Tajil2 As String
                Dim _dt_datapayen As DataTable
                ' The end date is taken from the latest order only when its name contains the
                ' end-of-service text. A date after year/month/31, compared as text, is dropped:
                ' "1402/06/15" against a May bound ending "/31" is later, so it is cleared.
                _dt_datapayen = objDbfunctions.FunQry("SELECT        date_ejra  FROM            p_Ev_Ahkam_Moshakhasat where  code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  olaviat in ( SELECT        max(olaviat)  FROM            p_Ev_Ahkam_Moshakhasat where code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )  and name_hokm like N'%پایان خدمت%'  ", ClsFunction.DataType.DataTable)
                _date_pa_Tajil2 = ""
                If _dt_datapayen.Rows.Count > 0 Then
                    _date_pa_Tajil2 = Trim(_dt_datapayen.Rows(0).Item(0).ToString)
                    If _date_pa_Tajil2 > (t1.Text.Trim() & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "/31") Then
                        _date_pa_Tajil2 = ""
                    End If
                End If
                ' With no usable end date, column 3 of the list row is used. That column holds the
                ' order date for tag 2 and is empty for tags 0 and 1.
                If _date_pa_Tajil2 = "" Then
                    _date_pa_Tajil2 = (_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(3).ToString.Trim)
                End If

                ' These are the person's days, summed over the effective-working-days item. They
                ' are set to 0 in the same CheckBox2 and NoeMali 1 case as at 298.
                _dt_keradkard_moasser = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'کارکرد موثر' and code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   " & _Where_Avali, ClsFunction.DataType.DataTable)
                If _dt_keradkard_moasser.Rows.Count < 1 Or ((CheckBox2.Checked And CheckBox1.Checked = False) And NoeMali = 1) Then
                    _dt_keradkard_moasser = objDbfunctions.FunQry(" select 0", ClsFunction.DataType.DataTable)
                Else
                    If NoeMali = 3 Then
                        Dim _dt_nhokm_Sherkat As New DataTable
                        _dt_nhokm_Sherkat = objDbfunctions.FunQry("SELECT  p_Ev_Ahkam_Moshakhasat.NoeKar, p_shogl.name_shogl, p_Ev_Ahkam_Moshakhasat.code_shogle  FROM            p_Ev_Ahkam_Moshakhasat LEFT OUTER JOIN  p_shogl ON p_Ev_Ahkam_Moshakhasat.code_shogle = p_shogl.code_shogl where p_Ev_Ahkam_Moshakhasat.code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'   and  p_Ev_Ahkam_Moshakhasat.NoeKar>0   and p_Ev_Ahkam_Moshakhasat.code_a='" & code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & code_dy & "'  and   p_Ev_Ahkam_Moshakhasat.olaviat in (select max( olaviat) from p_Ev_Ahkam_Moshakhasat as bb where  code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )  ", ClsFunction.DataType.DataTable)
                        ' The NoeMali 3 cap is applied per person: with an order of NoeKar above 0
                        ' and more than 15 but fewer than 20 days, the days become exactly 15.
                        ' That exact value is what 517 tests.
                        If _dt_nhokm_Sherkat.Rows.Count > 0 And Val(_dt_keradkard_moasser.Rows(0).Item(0).ToString) > 15 And Val(_dt_keradkard_moasser.Rows(0).Item(0).ToString) < 20 Then
                            _dt_keradkard_moasser = objDbfunctions.FunQry(" select 15 ", ClsFunction.DataType.DataTable)
                        End If
                    End If
                End If


                _dt_dastdemozd_roz = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'دستمزد روزانه' and code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    " & _Where_Avali, ClsFunction.DataType.DataTable)
                If _dt_dastdemozd_roz.Rows.Count < 1 Then
                    If Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(2).ToString) = 1 Then
                        If NoeTaki = True Then
                            Pmsgbox.ShowMessage(1, "برای مزایا دستمزد روزانه انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                        If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
                        _CONN_Data.Close()
                        Exit Sub
                    Else
                        _dt_dastdemozd_roz = objDbfunctions.FunQry(" select 0 from p_M_Mohasebe_Hogog", ClsFunction.DataType.DataTable)
                    End If
                End If
                ' Under NoeMali 3 with exactly 15 days, whether capped or not, the wage is daily
                ' wage times 15 on the server. Every other case uses the person's monthly-wage
                ' sum, which CheckBox2 alone replaces with the bime and estegrar flagged items.
                If NoeMali = 3 And Val(_dt_keradkard_moasser.Rows(0).Item(0).ToString) = 15 Then
                    _dt_jammazaya = objDbfunctions.FunQry(" select " & _dt_dastdemozd_roz.Rows(0).Item(0).ToString + " * " & _dt_keradkard_moasser.Rows(0).Item(0).ToString + "  ", ClsFunction.DataType.DataTable)
                Else
                    _dt_jammazaya = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_Hogog     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'دستمزد ماهانه' and code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    " & _Where_Avali, ClsFunction.DataType.DataTable)
                    If (CheckBox2.Checked And CheckBox1.Checked = False) Then
                        _dt_jammazaya = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) )   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam and estegrar=1 and   code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where   bb.code_dy=code_dy and  bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya   ) ) and code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    " & _Where_Avali, ClsFunction.DataType.DataTable)
                    End If
                End If

                ' The person's insured base follows the same source rules as the unit total at
                ' 351, restricted to this code_p.
                If (CheckBox2.Checked And CheckBox1.Checked = False) Then
                    _dt_BimeShodeh = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) ) and code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    " & _Where_Avali, ClsFunction.DataType.DataTable)
                    If _dt_BimeShodeh.Rows.Count < 1 Then
                        _dt_BimeShodeh.Rows.Add(0)
                    End If
                Else

                    _dt_BimeShodeh = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  noe_amalkar=N'bime_masmolAsli' and code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    " & _Where_Avali, ClsFunction.DataType.DataTable)
                    If _dt_BimeShodeh.Rows.Count < 1 Then
                        _dt_BimeShodeh = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'مشمول بیمه' and code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    " & _Where_Avali, ClsFunction.DataType.DataTable)
                        If _dt_BimeShodeh.Rows.Count < 1 Then
                            _dt_BimeShodeh.Rows.Add(0)
                        End If
                        _dt_BimeShodeh.Rows.Add(0)
                    End If
                End If

                ' _dt_BimeShodeh1 is the person's insurable wage, with isnull giving 0 when
                ' nothing matches. It drives the DastmozdeMazaya value, the benefit difference and
                ' the employer base below.
                _dt_BimeShodeh1 = objDbfunctions.FunQry(" select isnull(sum(magdar),0)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'مشمول بیمه' and code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    " & _Where_Avali, ClsFunction.DataType.DataTable)
                If (CheckBox2.Checked And CheckBox1.Checked = False) Then
                    _dt_BimeShodeh1 = objDbfunctions.FunQry(" select isnull(sum(magdar),0)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and    name_amalkar in(select name_mazaya from p_av_mazaya_khososiat as bb where a.code_estakhdam=code_estekhdam   and bime=1 and  code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat  where bb.code_estekhdam=code_estekhdam and bb.name_mazaya=name_mazaya  ) )  and code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    " & _Where_Avali, ClsFunction.DataType.DataTable)
                End If

                _dt_mazayamashmoldahadastmozd = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow      as a where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'جمع مزایا' and code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    " & _Where_Avali, ClsFunction.DataType.DataTable)
                _dt_BimeShodesahbimekarkar = objDbfunctions.FunQry(" select sum(magdar)  from      p_M_Mohasebe_HogogShowKoliFuShow     as a  where  sal_jari='" & t1.Text.Trim().Replace("'", "''") & "' and mah_jari='" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_amalkar=N'بیمه تامین اجتماعی سهم کارگر'  and code_p='" & Trim(_Dt_All_Prsnel2NoeBime2NoeKar.Rows(i).Item(0).ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   " & _Where_Avali, ClsFunction.DataType.DataTable)

                ' Any gender text other than the literal for male, including empty, counts toward
                ' tadadzan. Both counts accumulate in the form fields across the loop.
                If _dt_etlate_persnel_vit_name_hokm.Rows(0).Item("jansiat").ToString.Trim() = "مرد" Then
                    tadatadmard = tadatadmard + 1
                Else
                    tadadzan = tadadzan + 1
                End If

                ' Each guard adds a zero row when a query returned no rows at all, so the Rows(0)
                ' reads below never hit an empty table.
                If _dt_dastdemozd_roz.Rows.Count < 1 Then
                    _dt_dastdemozd_roz.Rows.Add(0)
                End If
                If _dt_jammazaya.Rows.Count < 1 Then
                    _dt_jammazaya.Rows.Add(0)
                End If
                If _dt_mazayamashmoldahadastmozd.Rows.Count < 1 Then
                    _dt_mazayamashmoldahadastmozd.Rows.Add(0)
                End If
                If _dt_BimeShodeh1.Rows.Count < 1 Then
                    _dt_BimeShodeh1.Rows.Add(0)
                End If
                If _dt_BimeShodesahbimekarkar.Rows.Count < 1 Then
                    _dt_BimeShodesahbimekarkar.Rows.Add(0)
                End If

                ' When the stored worker share is 0, it is computed as 7% of the insurable wage,
                ' rounded on the server. For example, 10,000,000 gives 700,000. _BimeBimeKarkar
                ' sums these per-person values for the header.
                If Val(_dt_BimeShodesahbimekarkar.Rows(0).Item(0).ToString) = 0 Then
                    _dt_BimeShodesahbimekarkar = objDbfunctions.FunQry(" select round( (cast(" & Int(_dt_BimeShodeh1.Rows(0).Item(0).ToString.Trim) & " as decimal) *7/100),0)  ", ClsFunction.DataType.DataTable)
                End If
                _BimeBimeKarkar = _BimeBimeKarkar + Int(Val(_dt_BimeShodesahbimekarkar.Rows(0).Item(0).ToString))


                ' The employer-share table still holds the unit total from 379. It is only guarded
                ' here and not read again in the loop.
                If _dt_BimeShodesahbimekarfarma.Rows.Count < 1 Then
                    _dt_BimeShodesahbimekarfarma.Rows.Add(0)
                End If
                Dim Rooz_kar_persnel As String
                Rooz_kar_persnel = 0
                Try

                    If Int(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim) <> 0 Then
                        Rooz_kar_persnel = Int(Int(_dt_jammazaya.Rows(0).Item(0).ToString.Trim) / Int(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim))
                    Else
                        Rooz_kar_persnel = 0
                    End If

                Catch ex As Exception
                    Rooz_kar_persnel = 0
                End Try


                If _dt_BimeShodeh1.Rows.Count < 1 Then
                    _dt_BimeShodeh1.Rows.Add(0)
                End If
                If _dt_mazayamashmoldahadastmozd.Rows.Count < 1 Then
                    _dt_mazayamashmoldahadastmozd.Rows.Add(0)
                End If
                If _dt_BimeShodesahbimekarkar.Rows.Count < 1 Then
                    _dt_BimeShodesahbimekarkar.Rows.Add(0)
                End If
                If _dt_jammazaya.Rows.Count < 1 Then
                    _dt_jammazaya.Rows.Add(0)
                End If

                ' The new Bime1 row is addressed as the last row (Rows.Count - 1) throughout. Each
                ' value that may fail sits in its own Try and falls back to 0, so one bad column
                ' does not drop the row.
                DataSetBime.Tables("Bime1").Rows.Add()
                Try
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("ShBime") = _dt_shomare_bime.Rows(0).Item("shomare_daftarche").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Name") = _dt_etlate_persnel_vit_name_hokm.Rows(0).Item("family_p").ToString.Trim + " " + _dt_etlate_persnel_vit_name_hokm.Rows(0).Item("name_p").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Shogl") = _dt_datapersnel.Rows(0).Item("name_shogl").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("CodeMeli") = _dt_etlate_persnel_vit_name_hokm.Rows(0).Item("code_mali").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Shshanacname") = _dt_etlate_persnel_vit_name_hokm.Rows(0).Item("sh_shanasname").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Padar") = _dt_etlate_persnel_vit_name_hokm.Rows(0).Item("name_padar").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Tkar") = _dt_datapersnel.Rows(0).Item("date_estakhdam").ToString.Trim
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Tpayan") = _date_pa_Tajil2
                    ' Days are written as Int of their value. This is the same number inserted
                    ' into DSKWOR00 at 704 and 707.
                    DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Karkard") = Int(Val(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim)).ToString
                    Try
                        ' The daily wage is Int of total wage over days: 7,500,000 over 15 days
                        ' gives 500,000.
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeR") = Int(Int(_dt_jammazaya.Rows(0).Item(0).ToString.Trim) / Int(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim)).ToString
                    Catch ex As Exception
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeR") = 0
                    End Try
                    Try
                        ' jammazayaR sums the daily wages into the header token dt_ُSumdastmozdeR.
                        ' Zero days make the Double division give Infinity or NaN, which the
                        ' checks at 740 turn into 0.
                        jammazayaR = jammazayaR + Int(Int(_dt_jammazaya.Rows(0).Item(0).ToString.Trim) / Int(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim))
                    Catch ex As Exception

                    End Try
                    Try
                        ' The monthly wage is daily wage times days, truncated. It is written back
                        ' into _dt_jammazaya, so the benefit difference at 644 uses this figure.
                        ' For example, 7,500,010 over 15 days gives 500,000, and back to
                        ' 7,500,000.
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeM") = Int(Int(Int(_dt_jammazaya.Rows(0).Item(0).ToString.Trim) / Int(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim)) * Int(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim)).ToString
                        _dt_jammazaya.Rows(0).Item(0) = Int(Int(Int(_dt_jammazaya.Rows(0).Item(0).ToString.Trim) / Int(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim)) * Int(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim)).ToString
                    Catch ex As Exception
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeM") = 0
                    End Try
                    Try
                        ' SumDastmozeM1 adds the same truncated monthly wage only when days are
                        ' not 0. It fills the header token dt_ُSumdastmozdeM.
                        If Int(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim) <> 0 Then SumDastmozeM1 = SumDastmozeM1 + Int(Int(Int(_dt_jammazaya.Rows(0).Item(0).ToString.Trim) / Int(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim)) * Int(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim)).ToString

                    Catch ex As Exception

                    End Try
                    Try
                        ' Mazaya is the insurable wage minus the truncated monthly wage, never
                        ' below 0. For example, 9,000,000 − 7,500,000 gives 1,500,000, while a
                        ' negative result gives 0.
                        If Int(Val(_dt_BimeShodeh1.Rows(0).Item(0).ToString) - Val(_dt_jammazaya.Rows(0).Item(0).ToString)) < 0 Then
                            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Mazaya") = 0
                        Else
                            DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Mazaya") = Int(Val(_dt_BimeShodeh1.Rows(0).Item(0).ToString) - Val(_dt_jammazaya.Rows(0).Item(0).ToString))
                        End If

                    Catch ex As Exception
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Mazaya") = 0
                    End Try


                    Try
                        ' Only positive differences are added to _Sumbime_Shode_Mazaya, which
                        ' fills SumMazayaMahR. A failure here resets the running total to 0.
                        If Int(Val(_dt_BimeShodeh1.Rows(0).Item(0).ToString) - Val(_dt_jammazaya.Rows(0).Item(0).ToString)) > 0 Then
                            _Sumbime_Shode_Mazaya = _Sumbime_Shode_Mazaya + Int(Val(_dt_BimeShodeh1.Rows(0).Item(0).ToString) - Val(_dt_jammazaya.Rows(0).Item(0).ToString))
                        End If
                    Catch ex As Exception
                        _Sumbime_Shode_Mazaya = 0
                    End Try
                    Try
                        ' DastmozdeMazaya is the person's insurable wage. The same value is added
                        ' to the employer base, which becomes 20% at 737.
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeMazaya") = Int(_dt_BimeShodeh1.Rows(0).Item(0).ToString.Trim)
                        _BimeBimeKarfarma = _BimeBimeKarfarma + Int(_dt_BimeShodeh1.Rows(0).Item(0).ToString.Trim)
                    Catch ex As Exception
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeMazaya") = 0
                    End Try
                    Try
                        ' _Sumdastmozde_R adds the same insurable wage again and fills the header
                        ' token DastmozdeMazaya. MashmolVaGMashmol takes the person's
                        ' total-benefits item.
                        _Sumdastmozde_R = _Sumdastmozde_R + Int(_dt_BimeShodeh1.Rows(0).Item(0).ToString.Trim)
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("MashmolVaGMashmol") = Int(_dt_mazayamashmoldahadastmozd.Rows(0).Item(0).ToString.Trim)
                    Catch ex As Exception
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("MashmolVaGMashmol") = 0
                    End Try

                    Try
                        _SumDastmozde_M = _SumDastmozde_M + Int(_dt_mazayamashmoldahadastmozd.Rows(0).Item(0).ToString.Trim)
                    Catch ex As Exception

                    End Try
                    Try
                        ' BimeShode shows the worker share in Bime1. That share is either the
                        ' stored value or the 7% computed at 574.
                        DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("BimeShode") = Int(_dt_BimeShodesahbimekarkar.Rows(0).Item(0).ToString.Trim)
                    Catch ex As Exception

                    End Try
                    ' The seventeen values are bound in the order of the "?" markers in
                    ' _queryBime2, so an insertion or removal here must be matched in the query
                    ' text.
                    Dim _paramsBime2 As New System.Collections.Generic.List(Of Object)
                    _paramsBime2.Add(_dt_Kargah_Show_1row.Rows(0).Item("shomare_kargah").ToString.Trim)
                    _paramsBime2.Add(Val(Mid(t1.Text.Trim, 3)))
                    ' Val then ToString removes leading zeros from the insurance number: "0012345"
                    ' becomes "12345".
                    _paramsBime2.Add(Val(_dt_shomare_bime.Rows(0).Item("shomare_daftarche").ToString.Trim).ToString)
                    _paramsBime2.Add(ConvertBimeh.ConvertToDos(_dt_etlate_persnel_vit_name_hokm.Rows(0).Item("name_p").ToString.Trim, 50))
                    _paramsBime2.Add(ConvertBimeh.ConvertToDos(_dt_etlate_persnel_vit_name_hokm.Rows(0).Item("family_p").ToString.Trim, 50))
                    _paramsBime2.Add(ConvertBimeh.ConvertToDos(_dt_etlate_persnel_vit_name_hokm.Rows(0).Item("name_padar").ToString.Trim, 50))
                    _paramsBime2.Add(_dt_etlate_persnel_vit_name_hokm.Rows(0).Item("sh_shanasname").ToString.Trim)
                    _paramsBime2.Add(ConvertBimeh.ConvertToDos(_dt_etlate_persnel_vit_name_hokm.Rows(0).Item("name_shahr_sodor").ToString.Trim, 30))
                    ' Mid from position 3 drops the first two characters of each date, as for the
                    ' year. "1370/05/12" becomes "70/05/12". The same applies to the birth, hiring
                    ' and end dates.
                    _paramsBime2.Add(Mid(_dt_etlate_persnel_vit_name_hokm.Rows(0).Item("tarikh_sodor").ToString.Trim, 3))
                    _paramsBime2.Add(Mid(_dt_etlate_persnel_vit_name_hokm.Rows(0).Item("tarikh_tavalod").ToString.Trim, 3))
                    _paramsBime2.Add(ConvertBimeh.ConvertToDos(_dt_etlate_persnel_vit_name_hokm.Rows(0).Item("jansiat").ToString.Trim, 3))
                    _paramsBime2.Add(ConvertBimeh.ConvertToDos(stringJansiat, 10))
                    _paramsBime2.Add(ConvertBimeh.ConvertToDos(_dt_datapersnel.Rows(0).Item("name_shogl").ToString.Trim, 50))
                    _paramsBime2.Add(Mid(_dt_datapersnel.Rows(0).Item("date_estakhdam").ToString.Trim, 3))
                    _paramsBime2.Add(Mid(_date_pa_Tajil2, 3))
                    _paramsBime2.Add(_dt_datapersnel.Rows(0).Item("code_shogle").ToString.Trim)
                    _paramsBime2.Add(_dt_etlate_persnel_vit_name_hokm.Rows(0).Item("code_mali").ToString.Trim)
                    If Int(Val(_dt_BimeShodeh1.Rows(0).Item(0).ToString) - Val(_dt_jammazaya.Rows(0).Item(0).ToString)) < 0 Then
                        ' The values after the "?" markers are spliced in as text, in this order:
                        ' days, DastmozdeR, DastmozdeM, a benefit column, DastmozdeMazaya,
                        ' MashmolVaGMashmol and the worker share. When the difference is negative,
                        ' the benefit column is written as a literal 0.
                        _queryBime2 = "Insert Into DSKWOR00 Values (?,?," + (Val(c1.SelectedIndex) + 1).ToString + ",'1',?,?,?,?,?,?,?,?,?,?,?,?,?," + Int(Val(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim)).ToString
                        _queryBime2 += "," & DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeR").ToString & "," & DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeM").ToString & ",0," & DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeMazaya").ToString & "," & DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("MashmolVaGMashmol").ToString & "," + Int(Val(_dt_BimeShodesahbimekarkar.Rows(0).Item(0).ToString.Trim)).ToString + ",0,?,?)"
                    Else
                        ' With a difference of 0 or more, the benefit column takes the Mazaya
                        ' value from the Bime1 row. The rest matches the branch above.
                        _queryBime2 = "Insert Into DSKWOR00 Values (?,?," + (Val(c1.SelectedIndex) + 1).ToString + ",'1',?,?,?,?,?,?,?,?,?,?,?,?,?," + Int(Val(_dt_keradkard_moasser.Rows(0).Item(0).ToString.Trim)).ToString
                        _queryBime2 += "," & DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeR").ToString & "," & DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeM").ToString & "," & DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("Mazaya").ToString & "," & DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("DastmozdeMazaya").ToString & "," & DataSetBime.Tables("Bime1").Rows(DataSetBime.Tables("Bime1").Rows.Count - 1)("MashmolVaGMashmol").ToString & "," + Int(Val(_dt_BimeShodesahbimekarkar.Rows(0).Item(0).ToString.Trim)).ToString
                        _queryBime2 += ",0,?,?)"
                    End If


                    ' A failed insert ends the run and records the name as failed.
                    Dim _Icommand_persnel As New OleDbCommand(_queryBime2, _CONN_Data)
                    AddDbfParameters(_Icommand_persnel, _paramsBime2)
                    Try
                        _Icommand_persnel.ExecuteNonQuery()
                    Catch ex As Exception
                        If NoeTaki = True Then
                            MessageBox.Show(ex.Message.ToString)
                        End If
                        If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
                        _CONN_Data.Close()
                        Exit Sub
                    End Try
                Catch ex As Exception

                End Try
                ' A failed row insert ends the run before the count rises.
                tedad_karkonan = tedad_karkonan + 1

            Catch ex As Exception

            End Try

        Next
        ' The employer contribution is 20% of the summed insurable wages. Math.Round rounds halves
        ' to even. For example, bases of 10,000,000 and 8,000,000 give 3,600,000.
        _BimeBimeKarfarma = Math.Round(_BimeBimeKarfarma * 20 / 100)
        Try

            ' A zero-day person can leave jammazayaR as NaN or Infinity, and those texts are
            ' replaced before being spliced into the header.
            If jammazayaR.ToString.Trim = "NaN" Then

                jammazayaR = "0"
            End If
            If jammazayaR.ToString.Trim = "Infinity" Then

                jammazayaR = "0"
            End If
            ' The header is written last because the staff count and the totals are known only
            ' now. Each token is replaced by the text of its total. A failed insert records
            ' namedeh, but the run still closes the connection and copies the files.
            Dim Icommand As New OleDbCommand(_queryBime1.Replace("dt_ُSumdastmozdeR", jammazayaR.ToString).Replace("dt_karkonanCount", tedad_karkonan).Replace("SumMazayaMahR", _Sumbime_Shode_Mazaya).Replace("DastmozdeMazaya", _Sumdastmozde_R).Replace("MashmolVaGMashmol", _SumDastmozde_M).Replace("dt_ُSumdastmozdeM", SumDastmozeM1).Replace("dt_BimeKarkar", _BimeBimeKarkar).Replace("dt_BimeKarfarma", _BimeBimeKarfarma), _CONN_Data)
            AddDbfParameters(Icommand, _paramsBime1)
            Try
                Icommand.ExecuteNonQuery()
            Catch ex As Exception
                If tahiyeNamedy = "" Then tahiyeNamedy = namedeh Else tahiyeNamedy = tahiyeNamedy & " ، " & namedeh
            End Try
        Catch ex As Exception

        End Try

        Try
            ' The connection is closed before the copy back, so the DBFs in CoodeTest are no
            ' longer held open when they are copied.
            _CONN_Data.Close()
        Catch ex As Exception

        End Try
        ' With index 1, the filled staging DBFs are copied into the month folder. The targets were
        ' deleted at 214 and 219 and never recreated in this mode, so File.Copy can create them.
        If Combobox_fensaro1.SelectedIndex = 1 Then
            Try

                System.IO.File.Copy(set_data.buffer & "\Bime\CoodeTest\DSKKAR00.DBF", _folderDiskez.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\DSKKAR00.DBF")

            Catch ex As Exception

            End Try

            Try

                System.IO.File.Copy(set_data.buffer & "\Bime\CoodeTest\DSKWOR00.DBF", _folderDiskez.SelectedPath & "\" & t1.Text.Trim & G_Frm_M_gozaresh_Hogog_M0A.set_mah(c1.SelectedIndex + 1).ToString & "\DSKWOR00.DBF")

            Catch ex As Exception

            End Try
        End If



    End Sub

    ''' <summary>
    ''' OLE DB binds "?" markers by position, and the name "?" is ignored. The values must therefore
    ''' be added in the same order as the markers appear in the command text.
    ''' </summary>
    Private Shared Sub AddDbfParameters(ByVal command As OleDbCommand, ByVal values As System.Collections.Generic.List(Of Object))
        For Each value As Object In values
            command.Parameters.AddWithValue("?", value)
        Next
    End Sub


End Class
