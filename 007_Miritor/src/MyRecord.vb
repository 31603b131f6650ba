''' <summary>
''' Decides whether a record may be deleted or edited by checking whether its key still appears in
''' dependent tables, and whether salary results already exist for a given month or later. Each
''' public function picks a SQL text by table name, sends it to objDbfunctions.FunQry as a
''' DataTable, and treats any returned row as "in use". In that case it shows an error dialog
''' through Pmsgbox and reports the block to the caller: False from Delete_Enable and Edit_Enable,
''' True from in_Etelate_mahane. Values are embedded in the SQL as quoted literals after SqlText
''' doubles their single quotes, and most queries also filter on the code_a, code_sh, code_b,
''' code_da and code_dy values read from set_data. The functions are Shared, keep no state between
''' calls and need no particular call order.
''' </summary>
Public Class MyRecord

    ''' <summary>
    ''' Returns True when the record identified by criteria may be deleted from the screen named by
    ''' primary_Table, and False after showing an error when a referencing row exists. primary_Table
    ''' is passed ByRef but only read. Any name not listed in the Select Case leaves the SQL empty,
    ''' so no query runs and the result is True.
    ''' </summary>
    Public Shared Function Delete_Enable(ByRef primary_Table As String, ByVal criteria As String) As Boolean
        ' Starting at False makes every Exit Function below report that the delete is refused;
        ' only reaching the final assignment turns the result to True.
        Delete_Enable = False
        Dim dt As New DataTable
        Dim str As String = ""
        Select Case primary_Table

            ' Blocks deleting a country whose code is still used in p_ostan or in p_Ep_sayer. The
            ' union merges both lookups into one round trip, and one matching row in either table
            ' is enough.
            Case "A_Frm_Shahr_kashvar"
                str = "SELECT code_keshvar FROM p_ostan where code_keshvar ='" & SqlText(Trim(criteria)) & "' "
                str = str & " union SELECT code_keshvar FROM p_Ep_sayer where code_keshvar ='" & SqlText(criteria) & "'    "
            ' Here criteria is appended verbatim after the table name, so the caller supplies the
            ' whole filter text, for example where code_ostan='5'. An empty criteria selects every
            ' p_shahr row, which blocks the delete whenever that table holds any row.
            Case "A_Frm_Shahr_ostan"
                str = "SELECT * FROM p_shahr " & criteria & " "
            ' Builds the same two country-code lookups as the A_Frm_Shahr_kashvar case, so
            ' criteria here is a country code as well.
            Case "A_Frm_Shahr_shahr"
                str = "SELECT code_keshvar FROM p_ostan where code_keshvar ='" & SqlText(criteria) & "'  "
                str = str & " union SELECT code_keshvar FROM p_Ep_sayer where code_keshvar ='" & SqlText(criteria) & "'  "
        End Select
        ' Only a screen name with a query is checked; an empty string skips the database call
        ' entirely.
        If str <> "" Then
            ' FunQry is asked for a DataTable, and the row count below is the only thing read from
            ' it.
            dt = objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)
            ' Any row at all means the key is referenced; the contents of the rows are not
            ' inspected.
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        Delete_Enable = True
    End Function

    ''' <summary>
    ''' Returns True when the record keyed by criteria may be edited, or False when a dependent
    ''' table already refers to it. Each case names the table being edited and queries the tables
    ''' that reference it. When paygam is False the error dialog is suppressed, so a caller can test
    ''' silently and decide what to show. Unlisted names and the cases with no body leave the SQL
    ''' empty and so allow the edit.
    ''' </summary>
    Public Shared Function Edit_Enable(ByRef primary_Table As String, ByVal criteria As String, Optional ByVal paygam As Boolean = True) As Boolean
        Edit_Enable = False
        ' Escaping once here covers every concatenation below, since each case inserts criteria
        ' between single quotes; a value such as O'Neil becomes O''Neil and stays one literal.
        criteria = SqlText(criteria)
        Dim dt = New DataTable
        Dim str As String = ""
        ' Many cases compare a composite key: the key columns are cast to nvarchar(200) and joined
        ' with '~', so criteria must be built the same way and in the same order. For name_eydi A,
        ' code_estekhdam 3 and code_khososiat 7 the caller passes A~3~7. The N prefix keeps the
        ' literal Unicode for text columns.
        Select Case primary_Table
            Case "p_av_eydi_khososiat"
                ' Besides the key, each row must match the current code_a, code_sh, code_b,
                ' code_da and code_dy values from set_data, so references stored under other
                ' values of these five columns do not block the edit. This filter recurs in most
                ' cases below.
                str = "select name_eydi from p_avEydi_mohasebat where cast(name_eydi as nvarchar(200))+'~'+cast(code_estekhdam as nvarchar(200))+'~'+cast(code_khososiat as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_av_karkard"
                str = "select name_karkard from p_av_karkard_khososiat where name_karkard=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_av_karkard_khososiat"
                str = "select name_karkard from p_av_moarefi_morakhasi where cast(name_karkard as nvarchar(200))+'~'+cast(code_estekhdam as nvarchar(200))+'~'+cast(code_makhfi_karkard as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            ' The str & form equals a plain assignment because str is still empty here. This
            ' variant searches p_Ev_Etelaate_Mahane, whose columns are spelled code_estakhdam and
            ' code_makhfi, and only counts rows whose noe starts with C and whose sabt is '1'.
            Case "p_av_kosorat_khososiat1"
                str = str & " SELECT  name as name_kosorat FROM p_Ev_Etelaate_Mahane where cast(name as nvarchar(200))+'~'+cast(code_estakhdam as nvarchar(200))+'~'+cast(code_makhfi as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and noe like 'C%' and sabt='1' "
            Case "p_av_kosorat_khososiat"
                str = "select name_kosorat from p_avkosorat_mohasebat where cast(name_kosorat as nvarchar(200))+'~'+cast(code_estekhdam as nvarchar(200))+'~'+cast(code_khososiat as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                ' The second referencing table uses code_makhfi in place of code_khososiat as the
                ' third key part, but the joined string is compared with the same criteria, so one
                ' key format serves both selects.
                str = str & "union select name_kosorat from p_Ev_kosorat_hokm_kosor where cast(name_kosorat as nvarchar(200))+'~'+cast(code_estekhdam as nvarchar(200))+'~'+cast(code_makhfi as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_av_mazaya_khososiat"
                ' The constant second column, '1' here and '2' in the union, only labels the
                ' source table; the union still yields a row whenever either table holds the key.
                str = "select name_mazaya,'1' from p_avmazaya_mohasebat where cast(name_mazaya as nvarchar(200))+'~'+cast(code_estekhdam as nvarchar(200))+'~'+cast(code_khososiat as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select name_mazaya,'2' from p_Ev_Ahkam_Hogog where cast(name_mazaya as nvarchar(200))+'~'+cast(code_estekhdam as nvarchar(200))+'~'+cast(code_makhfi as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            ' Like the C-prefixed variant above, but matching noe starting with M and magdar
            ' greater than '0'; the extra '3' column is aliased name_kosorat and only marks the
            ' source.
            Case "p_av_mazaya_khososiat1"
                str = str & " SELECT  name,'3' as name_kosorat FROM p_Ev_Etelaate_Mahane where cast(name as nvarchar(200))+'~'+cast(code_estakhdam as nvarchar(200))+'~'+cast(code_makhfi as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and noe like 'M%' and magdar>'0'  "
            Case "p_av_moarefi_Eydi"
                str = "select name_eydi from p_av_eydi_khososiat where name_eydi=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_av_moarefi_kosorat"
                str = "select name_kosorat from p_av_kosorat_khososiat where name_kosorat=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_av_moarefi_mazaya"
                str = "select name_mazaya from p_av_mazaya_khososiat where name_mazaya=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            ' Code columns such as code_morakhasi are compared with a plain quoted literal,
            ' without the N prefix used for the name columns.
            Case "p_av_moarefi_morakhasi"
                str = "select code_morakhasi from p_av_morakhasi_khososiat where code_morakhasi='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_av_moarefi_Sanavat"
                str = "select name_sanavat from p_av_Sanavat_khososiat where name_sanavat=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_av_moarefi_taahodat"

                str = "select name_taahodat from p_av_taahodat_khososiat where name_taahodat=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_av_moarefi_vam"
                str = "select name_vam from p_av_vam_khososiat where name_vam=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_av_Sanavat_khososiat"
                str = "select name_sanavat from p_avSanavat_mohasebat where cast(name_sanavat as nvarchar(200))+'~'+cast(code_estekhdam as nvarchar(200))+'~'+cast(code_khososiat as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_av_taahodat_khososiat"
                str = "select name_taahodat from p_avtaahodat_mohasebat where cast(name_taahodat as nvarchar(200))+'~'+cast(code_estekhdam as nvarchar(200))+'~'+cast(code_khososiat as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select name_taahodat from p_Ev_taahodat_hokm_kosor where cast(name_taahodat as nvarchar(200))+'~'+cast(code_estekhdam as nvarchar(200))+'~'+cast(code_makhfi as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "

            ' This case and the other empty cases below (p_jadvale_maliati, p_keshvar, p_raste)
            ' match the name but leave str empty, so editing is always allowed for them.
            Case "p_av_taahodat_khososiat1"
            Case "p_av_vam_fardi"
                ' A shomare_vam value blocks editing if it appears in either p_av_vam_fardi_tadil
                ' or p_av_vam_fardi_kasr for the current set_data values.
                str = "select shomare_vam from p_av_vam_fardi_tadil where shomare_vam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select shomare_vam from p_av_vam_fardi_kasr where shomare_vam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            Case "p_av_vam_khososiat"

                str = "select name_vam from p_avvam_mohasebat where cast(name_vam as nvarchar(200))+'~'+cast(code_estekhdam as nvarchar(200))+'~'+cast(code_khososiat as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "

                str = str & "union select name_vam from p_av_vam_fardi where cast(name_vam as nvarchar(200))+'~'+cast(code_estekhdam as nvarchar(200))+'~'+cast(code_makhfi as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_avvam_mohasebat"
                str = "select name_vam from p_av_vam_fardi where cast(name_vam as nvarchar(200))+'~'+cast(code_estekhdam as nvarchar(200))+'~'+cast(code_makhfi as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "

            ' An employment code is locked once any of these thirteen tables uses it; all thirteen
            ' are combined into one union statement and queried together.
            Case "p_estekhdam"
                str = "select code_estekhdam from p_av_eydi_khososiat where code_estekhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_estekhdam from p_av_karkard_khososiat where code_estekhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_estekhdam from p_av_kosorat_khososiat where code_estekhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_estekhdam from p_av_mazaya_khososiat where code_estekhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_estekhdam from p_av_Sanavat_khososiat where code_estekhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_estekhdam from p_av_taahodat_khososiat where code_estekhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_estekhdam from p_av_vam_khososiat where code_estekhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_estekhdam from p_tagvim_datagrid where code_estekhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                ' From here on the tables spell the column code_estakhdam or need an explicit
                ' name, so each select aliases it to code_estekhdam to keep one column name across
                ' the union.
                str = str & "union select code_estakhdam as code_estekhdam from p_Ev_Ahkam_Moshakhasat where code_estakhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_estakhdam as code_estekhdam from p_Ev_Etelaate_Mahane where code_estakhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_estakhdam as code_estekhdam from p_M_Mohasebe_Hogog where code_estakhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_estekhdam as code_estekhdam from p_av_morakhasie_avale_dore where code_estekhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_estekhdam as code_estekhdam from p_setsabt_morakhasi_avaldore where code_estekhdam='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "


            Case "p_etelaate_maliat"
                str = "select shomare_parvande from p_Ev_Ahkam_Sayer where shomare_parvande=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            ' A code_p value blocks editing when it appears in any of these six tables.
            Case "p_etlate_persnel"
                str = "select code_p from p_Ev_Ahkam_Moshakhasat where code_p=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_p from p_Ev_Etelaate_Mahane where code_p=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_p from p_Ev_Hokm_Kosor_moshakhasat where code_p=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_p from p_M_Mohasebe_Hogog where code_p=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_p from p_av_sanavat_tarikh where code_p=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_p from p_av_morakhasie_avale_dore where code_p=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            ' Editing a record identified by sh_hokm is blocked when p_av_vam_fardi or
            ' p_av_morakhasi_mojavez refers to it directly, or when p_Ev_Hokm_Kosor_moshakhasat
            ' holds that sh_hokm.
            Case "p_Ev_Ahkam_Moshakhasat"
                str = "select sh_hokm from p_av_vam_fardi where sh_hokm=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                ' These three selects resolve sh_hokm to its code_p through
                ' p_Ev_Ahkam_Moshakhasat, limited to rows with olaviat='1', and then look for that
                ' code_p in other tables. code_p is aliased sh_hokm only to keep the union's
                ' column name, since just the row count is used.
                str = str & "union select code_p as sh_hokm  from p_av_sanavat_tarikh where code_p in  (select code_p FROM p_Ev_Ahkam_Moshakhasat where  sh_hokm=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and olaviat='1')   "
                str = str & "union select code_p as sh_hokm  from p_av_sanavat_avaleDore where code_p in  (select code_p FROM p_Ev_Ahkam_Moshakhasat where  sh_hokm=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and olaviat='1')   "
                str = str & "union select code_p as sh_hokm  from p_Ev_Hokm_Kosor_moshakhasat where code_p in  (select code_p FROM p_Ev_Ahkam_Moshakhasat where  sh_hokm=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  olaviat='1')   "
                str = str & "union select code_p from p_Ev_Hokm_Kosor_moshakhasat where   sh_hokm=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select sh_hokm from p_av_morakhasi_mojavez where sh_hokm=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_Ev_Anvae_Hokm"
                str = "select name_hokm from p_Ev_Ahkam_Moshakhasat where name_hokm=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_Ev_Hokm_Kosor_moshakhasat"
                ' The key is code_p~shomare, for example 12~3 for code_p 12 and shomare 3, and it
                ' is checked in both p_Ev_kosorat_hokm_kosor and p_Ev_taahodat_hokm_kosor.
                str = "select code_p from p_Ev_kosorat_hokm_kosor where cast(code_p as nvarchar(200))+'~'+cast(shomare as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_p from p_Ev_taahodat_hokm_kosor where cast(code_p as nvarchar(200))+'~'+cast(shomare as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_gorohe_maliati"
                ' A code_gorohe_maliati value stays locked while p_Ev_Ahkam_Sayer or
                ' p_jadvale_maliati uses it.
                str = "select code_gorohe_maliati from p_Ev_Ahkam_Sayer where code_gorohe_maliati='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_gorohe_maliati from p_jadvale_maliati where code_gorohe_maliati='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_jadvale_maliati"
            Case "p_kargah"
                str = "select code_taminejtemai from p_Ev_Ahkam_Sayer where code_taminejtemai='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_keshvar"
            Case "p_madrak"
                str = "select code_madrak from p_ep_tahsilat where code_madrak='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_mahal"
                ' This check has no set_data filter, so a matching code_mahal_khadmat under any
                ' values of the five columns blocks the edit.
                str = "select code_mahal_khadmat from p_Ev_Ahkam_Moshakhasat where code_mahal_khadmat='" & criteria & "'   "
            Case "p_ostan"
                ' The key is code_ostan~code_keshvar and, as with p_mahal, no set_data columns are
                ' filtered.
                str = "select code_ostan from p_shahr where cast(code_ostan as nvarchar(200))+'~'+cast(code_keshvar as nvarchar(200))=N'" & criteria & "'     "
            Case "p_poste_sazemani"
                ' id_post and code_post are both aliased id so the two selects share one column
                ' name.
                str = "select id_post as id from p_ep_sabege where id_post='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                str = str & "union select code_post as id from p_Ev_Ahkam_Moshakhasat where code_post='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_raste"
            Case "p_reshte"
                str = "select code_reshte from p_ep_tahsilat where code_reshte='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_sazeman"
                ' A code_sazeman value is checked in seven tables by code_sazeman, and in
                ' p_Ev_Ahkam_Sayer by four different columns.
                str = "select code_sazeman as code_sazeman from p_av_moarefi_kosorat where code_sazeman='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                str = str & "union  select code_sazeman as code_sazeman from p_av_moarefi_taahodat where code_sazeman='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                str = str & "union  select code_sazeman as code_sazeman from p_av_moarefi_vam where code_sazeman='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                str = str & "union  select code_sazeman as code_sazeman from p_bank where code_sazeman='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                str = str & "union  select code_sazeman as code_sazeman from p_ep_Bank where code_sazeman='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                str = str & "union  select code_sazeman as code_sazeman from p_etelaate_maliat where code_sazeman='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                str = str & "union  select code_sazeman as code_sazeman from p_kargah where code_sazeman='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                str = str & "union  select code_bimedarmani as code_sazeman from p_Ev_Ahkam_Sayer where code_bimedarmani='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                ' These or terms continue the WHERE of the p_Ev_Ahkam_Sayer select only. Because
                ' and binds tighter than or in SQL, each or branch repeats the five set_data
                ' conditions so that every column test stays limited to the current values.
                str = str & "or code_bimebazneshastagi='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                str = str & "or code_bimedana='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                str = str & "or code_bimealborz='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
            Case "p_shahr"
                ' A city is matched by code_keshvar~code_ostan~code_shahr, for example 1~2~3,
                ' across p_ep_adres, p_ep_tahsilat and p_etlate_persnel, again without set_data
                ' filtering.
                str = "select code_keshvar as code_keshvar from p_ep_adres where cast(code_keshvar as nvarchar(200))+'~'+cast(code_ostan as nvarchar(200))+'~'+cast(code_shahr as nvarchar(200))=N'" & criteria & "'    "
                str = str & "union select code_keshvar as code_keshvar from p_ep_tahsilat where cast(code_keshvar as nvarchar(200))+'~'+cast(code_ostan as nvarchar(200))+'~'+cast(code_shahr as nvarchar(200))=N'" & criteria & "'    "
                ' p_etlate_persnel is searched twice, once on the _sodor columns and once on the
                ' _tavalod columns, so either use of the city blocks the edit.
                str = str & "union select code_keshvar_sodor as code_keshvar from p_etlate_persnel where cast(code_keshvar_sodor as nvarchar(200))+'~'+cast(code_ostan_sodor as nvarchar(200))+'~'+cast(code_shahr_sodor as nvarchar(200))=N'" & criteria & "'  "
                str = str & "union select code_keshvar_tavalod as code_keshvar from p_etlate_persnel where cast(code_keshvar_tavalod as nvarchar(200))+'~'+cast(code_ostan_tavalod as nvarchar(200))+'~'+cast(code_shahr_tavalod as nvarchar(200))=N'" & criteria & "'   "
            Case "p_shobe"
                ' A code_shobe value stays locked while any p_sazeman row for the current set_data
                ' values carries it.
                str = "select code_shobe from p_sazeman where code_shobe='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_shogl"
                ' The column is code_shogl in p_ep_famil but code_shogle in
                ' p_Ev_Ahkam_Moshakhasat; both are aliased code so the union lines up.
                str = "select code_shogl as code from p_ep_famil where code_shogl=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                str = str & "union select code_shogle as code from p_Ev_Ahkam_Moshakhasat where code_shogle=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            Case "p_tatili"
                str = "select name_tatili from p_tagvim_rooz where name_tatili=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_vahed_sazemani"
                str = "select id_vahed from p_poste_sazemani where id_vahed='" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
            Case "p_Ev_Etelaate_Mahane" 'قفل کردن
                ' The key is code_estakhdam~sal_jari~mah_jari~code_p, for example 2~1400~6~15, and
                ' only p_M_Mohasebe_Hogog rows with noe='1' count.
                str = "select code_estakhdam from p_M_Mohasebe_Hogog where cast(code_estakhdam as nvarchar(200))+'~'+cast(sal_jari as nvarchar(200))+'~'+cast(mah_jari as nvarchar(200))+'~' + cast(code_p as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and noe='1' "
            Case "p_av_morakhasi_khososiat"
                ' The key is code_morakhasi~code_khososiat, checked against
                ' p_av_morakhasi_mojavez.
                str = "select code_morakhasi from p_av_morakhasi_mojavez where cast(code_morakhasi as nvarchar(200))+'~'+cast(code_khososiat as nvarchar(200))=N'" & criteria & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "


        End Select
        ' Runs the chosen query once. If it returns rows, the dialog appears only when paygam is
        ' True, and False is returned either way.
        If str <> "" Then
            dt = objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                If paygam Then Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        ' Reached only when no query ran or the query returned no rows.
        Edit_Enable = True
    End Function

    ''' <summary>
    ''' Reports whether salary results with magdar above '0' already exist in p_M_Mohasebe_Hogog for
    ''' month mah of year sal or any later month, returning True when they do. A code_estekhdam
    ''' above zero narrows the search to that employment code, and a non-empty code_p narrows it to
    ''' that person; each filter is dropped when its argument is zero or less, or empty. Unlike
    ''' Edit_Enable, True here means the month is blocked.
    ''' </summary>
    Public Shared Function in_Etelate_mahane(ByVal code_estekhdam As Integer, ByVal sal As Integer, ByVal mah As Integer, Optional ByVal peygam As Boolean = True, Optional ByVal code_p As String = "") As Boolean

        Dim dtHogogD As New DataTable
        ' Escaping code_p here serves all four queries. Passing Nothing keeps Nothing, which VB
        ' compares equal to an empty string, so it behaves like the default and skips the code_p
        ' filter.
        code_p = SqlText(code_p)
        ' The four branches differ only in which of the two optional filters they add; the period
        ' test and the set_data filter are identical in each.
        If code_estekhdam > 0 Then
            If code_p <> "" Then
                ' The period test keeps a row when it is in the same year at or after mah, or in
                ' any later year. With sal 1400 and mah 6, rows for 1400/6, 1400/12 and 1401/1
                ' match, while 1400/5 and 1399/12 do not.
                dtHogogD = objDbfunctions.FunQry("select sal_jari from p_M_Mohasebe_Hogog where magdar>'0' and   ((sal_jari='" & sal & "' and mah_jari>='" & mah & "')or sal_jari>'" & sal & "') and code_p='" & code_p & "' and code_estakhdam='" & code_estekhdam & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            Else
                ' The selected columns differ between branches, but only the row count is used
                ' afterwards.
                dtHogogD = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where magdar>'0' and ((sal_jari='" & sal & "' and mah_jari>='" & mah & "')or sal_jari>'" & sal & "') and   code_estakhdam='" & code_estekhdam & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            End If
        Else
            If code_p <> "" Then
                dtHogogD = objDbfunctions.FunQry("select sal_jari from p_M_Mohasebe_Hogog where magdar>'0' and   ((sal_jari='" & sal & "' and mah_jari>='" & mah & "')or sal_jari>'" & sal & "') and code_p='" & code_p & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            Else
                dtHogogD = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where magdar>'0' and ((sal_jari='" & sal & "' and mah_jari>='" & mah & "')or sal_jari>'" & sal & "')   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            End If
        End If
        ' No matching row means the month is still free, so the function returns False. It also
        ' returns False whenever Fensaro.set_data.BSH equals 1, whatever rows were found.
        If dtHogogD.Rows.Count < 1 Or Fensaro.set_data.BSH = 1 Then Return False
        ' peygam only controls the dialog; True is returned with or without it.
        If peygam = True Then Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Return True
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit between quotes in the SQL text without ending
    ''' the literal early; other characters are left as they are.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        ' Nothing is passed through unchanged rather than turned into an empty string, so callers
        ' comparing with "" still see it as empty.
        If value Is Nothing Then Return value
        Return value.Replace("'", "''")
    End Function


End Class
