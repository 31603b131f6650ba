' Moves one account of the chart, a ledger or a detail account chosen by mode, under a target
' account as a dependent sub-group, and rewrites every stored reference to it. taviz drives the
' work. It validates through erorr, asks for confirmation, reads the source rows, and then handles
' each row in turn. For each row it creates or reuses the sub-group, links it to the target, calls
' update_m or update_t, and deletes the source row. QryTable runs parameterised statements, with
' OrgValues supplying the shared organisation filter. update_m instead concatenates values
' straight into its SQL text. The fields code_update and code_insert carry the current row from
' taviz into update_m, so they must be set before each call. reset clears the boxes and that
' shared state once the run ends.
Partial Public Class Form_Ep_Taviz_Cod_V2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Repoints every reference to the ledger code_update under g1/k1 so that it names the target
    ''' account g2/k2/m2/t1_2/t2_2 and the sub-group code_insert of group v1_2. Each table role is a
    ''' separate UPDATE that keys on its own column set. A row that uses the account in two roles,
    ''' such as debit and credit or payer and payee, is therefore rewritten in both. Unlike
    ''' OrgWhere, these filters carry no salmali condition, so matching rows of every fiscal year
    ''' with the same organisation codes are changed.
    ''' </summary>
    Private Sub update_m()

        ' Besides the codes, this statement rebuilds the derived keys. code_h is the
        ' Form_tarif_hasab.code_hasab result, and code_h_m is that result followed by v1_2 and
        ' code_insert. code_mh is v1_2 followed by code_insert, so v1_2 "3" and code_insert "12"
        ' give code_mh "312". Only the old ledger code_update is matched here; the old detail
        ' codes are overwritten with t1_2/t2_2 whatever they were.
        objDbfunctions.FunQry("update   sanad2 set code_g='" & g2 & "',code_k='" & k2 & "',code_m='" & m2 & "',code_t='" & t1_2 & "',code_t2='" & t2_2 & "',code_goroh='" & v1_2 & "',code_zirgoroh='" & code_insert & "' ,code_h='" & Form_tarif_hasab.code_hasab(g2, k2, m2, t1_2, t2_2) & "',code_h_m='" & Form_tarif_hasab.code_hasab(g2, k2, m2, t1_2, t2_2).ToString & v1_2.ToString & code_insert.ToString & "',code_mh='" & v1_2.ToString & code_insert.ToString & "'  where  code_g='" & g1 & "'  and code_k='" & k1 & "'  and code_m='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' This is the second account column set of sanad2, the d-suffixed one. Only the codes and
        ' group pair are set here, with no code_h recomputed, unlike the first set.
        objDbfunctions.FunQry("update   sanad2 set code_gd='" & g2 & "' ,code_kd='" & k2 & "',code_md='" & m2 & "',code_td='" & t1_2 & "',code_t2d='" & t2_2 & "',code_goroh_d='" & v1_2 & "',code_zirgoroh_d='" & code_insert & "' where  code_gd='" & g1 & "' and code_kd='" & k1 & "'  and code_md='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' Rows of moror_dasta_chek that hold the account in their _dar columns get the same new
        ' codes and sub-group pair.
        objDbfunctions.FunQry("update   moror_dasta_chek set code_g_dar='" & g2 & "',code_k_dar='" & k2 & "',code_m_dar='" & m2 & "',code_t_dar='" & t1_2 & "',code_t2_dar='" & t2_2 & "',code_goroh_d='" & v1_2 & "',code_zirgoroh_d='" & code_insert & "'   where  code_g_dar='" & g1 & "'and code_k_dar='" & k1 & "'  and code_m_dar='" & code_update & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' For the daryaftkonande role of daryaft1, the code_hd key is also recomputed from the
        ' target codes. Stored keys therefore match the new account rather than the old one.
        objDbfunctions.FunQry("update   daryaft1 set code_g_daryaftkonande='" & g2 & "' ,code_k_daryaftkonande='" & k2 & "',code_m_daryaftkonande='" & m2 & "',code_t_daryaftkonande='" & t1_2 & "' ,code_hd='" & Form_tarif_hasab.code_hasab(g2, k2, m2, t1_2, t2_2) & "' ,code_t2_daryaftkonande='" & t2_2 & "',code_gv_daryaftkonande='" & v1_2 & "',code_zv_daryaftkonande='" & code_insert & "'  where  code_g_daryaftkonande='" & g1 & "'and code_k_daryaftkonande='" & k1 & "'  and code_m_daryaftkonande='" & code_update & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' The daramad role of daryaft1 is a separate column set. It is updated in its own
        ' statement without recomputing a key.
        objDbfunctions.FunQry("update   daryaft1 set code_g_daramad='" & g2 & "' ,code_k_daramad='" & k2 & "',code_m_daramad='" & m2 & "',code_t_daramad='" & t1_2 & "',code_t2_daramad='" & t2_2 & "',code_gv_daramad='" & v1_2 & "',code_zv_daramad='" & code_insert & "'  where  code_g_daramad='" & g1 & "'and code_k_daramad='" & k1 & "'  and code_m_daramad='" & code_update & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' daryaft2 holds two account roles, h_a and t_a. Each role is matched and rewritten
        ' independently, here and in the next statement.
        objDbfunctions.FunQry("update   daryaft2 set code_g_h_a='" & g2 & "' ,code_k_h_a='" & k2 & "',code_m_h_a='" & m2 & "',code_t_h_a='" & t1_2 & "',code_t2_h_a='" & t2_2 & "',code_gv_h_a='" & v1_2 & "',code_zv_h_a='" & code_insert & "'   where  code_g_h_a='" & g1 & "' and code_k_h_a='" & k1 & "'  and code_m_h_a='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   daryaft2 set code_g_t_a='" & g2 & "' ,code_k_t_a='" & k2 & "',code_m_t_a='" & m2 & "',code_t_t_a='" & t1_2 & "',code_t2_t_a='" & t2_2 & "',code_gv_t_a='" & v1_2 & "',code_zv_t_a='" & code_insert & "'  where  code_g_t_a='" & g1 & "' and code_k_t_a='" & k1 & "'  and code_m_t_a='" & code_update & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' daramad1 mirrors daryaft1 column for column, including the recomputed code_hd on the
        ' daryaftkonande set.
        objDbfunctions.FunQry("update   daramad1 set code_g_daryaftkonande='" & g2 & "' ,code_k_daryaftkonande='" & k2 & "',code_m_daryaftkonande='" & m2 & "',code_t_daryaftkonande='" & t1_2 & "' ,code_hd='" & Form_tarif_hasab.code_hasab(g2, k2, m2, t1_2, t2_2) & "' ,code_t2_daryaftkonande='" & t2_2 & "',code_gv_daryaftkonande='" & v1_2 & "',code_zv_daryaftkonande='" & code_insert & "'  where  code_g_daryaftkonande='" & g1 & "'and code_k_daryaftkonande='" & k1 & "'  and code_m_daryaftkonande='" & code_update & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   daramad1 set code_g_daramad='" & g2 & "' ,code_k_daramad='" & k2 & "',code_m_daramad='" & m2 & "',code_t_daramad='" & t1_2 & "',code_t2_daramad='" & t2_2 & "',code_gv_daramad='" & v1_2 & "',code_zv_daramad='" & code_insert & "'  where  code_g_daramad='" & g1 & "'and code_k_daramad='" & k1 & "'  and code_m_daramad='" & code_update & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' daramad2 has the same h_a and t_a pair as daryaft2, handled by the same two-statement
        ' pattern.
        objDbfunctions.FunQry("update   daramad2 set code_g_h_a='" & g2 & "' ,code_k_h_a='" & k2 & "',code_m_h_a='" & m2 & "',code_t_h_a='" & t1_2 & "',code_t2_h_a='" & t2_2 & "',code_gv_h_a='" & v1_2 & "',code_zv_h_a='" & code_insert & "'   where  code_g_h_a='" & g1 & "' and code_k_h_a='" & k1 & "'  and code_m_h_a='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   daramad2 set code_g_t_a='" & g2 & "' ,code_k_t_a='" & k2 & "',code_m_t_a='" & m2 & "',code_t_t_a='" & t1_2 & "',code_t2_t_a='" & t2_2 & "',code_gv_t_a='" & v1_2 & "',code_zv_t_a='" & code_insert & "'  where  code_g_t_a='" & g1 & "' and code_k_t_a='" & k1 & "'  and code_m_t_a='" & code_update & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' The remaining tables store the account in a bad/bas column pair. Every such table gets
        ' two statements, one per side, so neither side keeps the old code.
        objDbfunctions.FunQry("update   nagde_vagozari_daryafty2 set code_g_bad='" & g2 & "',code_k_bad='" & k2 & "',code_m_bad='" & m2 & "',code_t_bad='" & t1_2 & "',code_t2_bad='" & t2_2 & "',code_gv_bad='" & v1_2 & "',code_zv_bad='" & code_insert & "'    where  code_g_bad='" & g1 & "'and code_k_bad='" & k1 & "'  and code_m_bad='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   nagde_vagozari_daryafty2 set code_g_bas='" & g2 & "' ,code_k_bas='" & k2 & "',code_m_bas='" & m2 & "',code_t_bas='" & t1_2 & "',code_t2_bas='" & t2_2 & "',code_gv_bas='" & v1_2 & "',code_zv_bas='" & code_insert & "'   where  code_g_bas='" & g1 & "'and code_k_bas='" & k1 & "'  and code_m_bas='" & code_update & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   odat_chek_dayafti2 set code_g_bad='" & g2 & "',code_k_bad='" & k2 & "',code_m_bad='" & m2 & "',code_t_bad='" & t1_2 & "',code_t2_bad='" & t2_2 & "',code_gv_bad='" & v1_2 & "',code_zv_bad='" & code_insert & "'    where  code_g_bad='" & g1 & "' and code_k_bad='" & k1 & "'  and code_m_bad='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   odat_chek_dayafti2 set code_g_bas='" & g2 & "',code_k_bas='" & k2 & "',code_m_bas='" & m2 & "',code_t_bas='" & t1_2 & "',code_t2_bas='" & t2_2 & "',code_gv_bas='" & v1_2 & "',code_zv_bas='" & code_insert & "'    where  code_g_bas='" & g1 & "'and code_k_bas='" & k1 & "'  and code_m_bas='" & code_update & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   vosol_bargashti2 set code_g_bad='" & g2 & "' ,code_k_bad='" & k2 & "',code_m_bad='" & m2 & "',code_t_bad='" & t1_2 & "',code_t2_bad='" & t2_2 & "',code_gv_bad='" & v1_2 & "',code_zv_bad='" & code_insert & "'   where  code_g_bad='" & g1 & "' and code_k_bad='" & k1 & "'  and code_m_bad='" & code_update & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   vosol_bargashti2 set code_g_bas='" & g2 & "',code_k_bas='" & k2 & "',code_m_bas='" & m2 & "',code_t_bas='" & t1_2 & "',code_t2_bas='" & t2_2 & "',code_gv_bas='" & v1_2 & "',code_zv_bas='" & code_insert & "'   where  code_g_bas='" & g1 & "' and code_k_bas='" & k1 & "'  and code_m_bas='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' p_ep_hasab uses an hp-suffixed set and an alalhasabh-suffixed set. Here the group pair
        ' is named v1/v2 instead of goroh/zirgoroh, but it receives the same v1_2 and code_insert
        ' values.
        objDbfunctions.FunQry("update   p_ep_hasab set code_ghp='" & g2 & "' ,code_khp='" & k2 & "',code_mhp='" & m2 & "',code_thp='" & t1_2 & "',code_t2hp='" & t2_2 & "',code_v1hp='" & v1_2 & "',code_v2hp='" & code_insert & "'  where  code_ghp='" & g1 & "' and code_khp='" & k1 & "'  and code_mhp='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   p_ep_hasab set code_galalhasabh='" & g2 & "',code_kalalhasabh='" & k2 & "',code_malalhasabh='" & m2 & "',code_talalhasabh='" & t1_2 & "',code_t2alalhasabh='" & t2_2 & "',code_v1alalhasabh='" & v1_2 & "',code_v2alalhasabh='" & code_insert & "'    where  code_galalhasabh='" & g1 & "' and code_kalalhasabh='" & k1 & "'  and code_malalhasabh='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        ' These six p_ tables share the plain code_g…code_v2 layout. Each one is rewritten with
        ' the identical filter.
        objDbfunctions.FunQry("update   p_av_moarefi_mazaya set code_g='" & g2 & "' ,code_k='" & k2 & "',code_m='" & m2 & "',code_t='" & t1_2 & "',code_t2='" & t2_2 & "',code_v1='" & v1_2 & "',code_v2='" & code_insert & "'  where  code_g='" & g1 & "' and code_k='" & k1 & "'  and code_m='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   p_av_moarefi_kosorat set code_g='" & g2 & "' ,code_k='" & k2 & "',code_m='" & m2 & "',code_t='" & t1_2 & "',code_t2='" & t2_2 & "',code_v1='" & v1_2 & "',code_v2='" & code_insert & "'  where  code_g='" & g1 & "' and code_k='" & k1 & "'  and code_m='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   p_av_moarefi_taahodat set code_g='" & g2 & "' ,code_k='" & k2 & "',code_m='" & m2 & "',code_t='" & t1_2 & "',code_t2='" & t2_2 & "',code_v1='" & v1_2 & "',code_v2='" & code_insert & "'  where  code_g='" & g1 & "' and code_k='" & k1 & "'  and code_m='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   p_mazaya_estekhdam_hesab set code_g='" & g2 & "' ,code_k='" & k2 & "',code_m='" & m2 & "',code_t='" & t1_2 & "',code_t2='" & t2_2 & "',code_v1='" & v1_2 & "',code_v2='" & code_insert & "'  where  code_g='" & g1 & "' and code_k='" & k1 & "'  and code_m='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   p_kosorat_estekhdam_hesab set code_g='" & g2 & "' ,code_k='" & k2 & "',code_m='" & m2 & "',code_t='" & t1_2 & "',code_t2='" & t2_2 & "',code_v1='" & v1_2 & "',code_v2='" & code_insert & "'  where  code_g='" & g1 & "' and code_k='" & k1 & "'  and code_m='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   p_taahodat_estekhdam_hesab set code_g='" & g2 & "' ,code_k='" & k2 & "',code_m='" & m2 & "',code_t='" & t1_2 & "',code_t2='" & t2_2 & "',code_v1='" & v1_2 & "',code_v2='" & code_insert & "'  where  code_g='" & g1 & "' and code_k='" & k1 & "'  and code_m='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        ' P_SanadPardakhtMaliyat names its columns by prefix (g, k, m, t, t2, gv, zv) rather than
        ' suffix. Three roles are each updated on their own.
        objDbfunctions.FunQry("update   P_SanadPardakhtMaliyat set gMaliyatPay='" & g2 & "' ,kMaliyatPay='" & k2 & "',mMaliyatPay='" & m2 & "',tMaliyatPay='" & t1_2 & "',t2MaliyatPay='" & t2_2 & "',gvMaliyatPay='" & v1_2 & "',zvMaliyatPay='" & code_insert & "'  where  gMaliyatPay='" & g1 & "' and kMaliyatPay='" & k1 & "'  and mMaliyatPay='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   P_SanadPardakhtMaliyat set gBedjareme='" & g2 & "' ,kBedjareme='" & k2 & "',mBedjareme='" & m2 & "',tBedjareme='" & t1_2 & "',t2Bedjareme='" & t2_2 & "',gvBedjareme='" & v1_2 & "',zvBedjareme='" & code_insert & "'  where  gBedjareme='" & g1 & "' and kBedjareme='" & k1 & "'  and mBedjareme='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update   P_SanadPardakhtMaliyat set gMahalPay='" & g2 & "' ,kMahalPay='" & k2 & "',mMahalPay='" & m2 & "',tMahalPay='" & t1_2 & "',t2MahalPay='" & t2_2 & "',gvMahalPay='" & v1_2 & "',zvMahalPay='" & code_insert & "'  where  gMahalPay='" & g1 & "' and kMahalPay='" & k1 & "'  and mMahalPay='" & code_update & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
    End Sub

    ''' <summary>
    ''' Runs one parameterised statement and returns whatever rows it yields. The same helper serves
    ''' selects, inserts and deletes; for the latter two the returned table is simply empty.
    ''' </summary>
    Private Function QryTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim cmdq As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        ' values is read as name/value pairs. Step 2 stops at Length - 2, so a length of 4 binds
        ' indexes 0/1 and 2/3, and a trailing unpaired element is ignored. Each name is taken with
        ' CStr, and the value's type is inferred by AddWithValue.
        For n As Integer = 0 To values.Length - 2 Step 2
            cmdq.Parameters.AddWithValue(CStr(values(n)), values(n + 1))
        Next
        Dim tb As New DataTable
        ' SqlDataAdapter.Fill opens the connection if it is closed and restores it afterwards.
        ' Disposing the adapter at the end of the Using block does not dispose the command or its
        ' connection.
        Using da As New SqlClient.SqlDataAdapter(cmdq)
            da.Fill(tb)
        End Using
        Return tb
    End Function

    ''' <summary>The organisation and fiscal-year filter of the chart tables.</summary>
    Private Const OrgWhere As String = " salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

    ''' <summary>
    ''' Builds the parameter list that OrgWhere expects, followed by the caller's own pairs. The six
    ''' organisation pairs always come first, so any query ending in OrgWhere can be bound with one
    ''' call.
    ''' </summary>
    Private Function OrgValues(ByVal ParamArray more() As Object) As Object()
        ' The list always holds twelve elements before the caller's pairs are added: six names,
        ' each followed by its value from set_data.
        Dim l As New List(Of Object)(New Object() {"@salmali", set_data.id_salmali, "@code_a", set_data.code_a, "@code_sh", set_data.code_sh, "@code_b", set_data.code_b, "@code_da", set_data.code_da, "@code_dy", set_data.code_dy})
        ' Extra pairs are appended as given. A caller may therefore pass a name such as @m that
        ' the chosen SQL text omits, and it is still bound as a parameter.
        l.AddRange(more)
        Return l.ToArray()
    End Function

    ''' <summary>
    ''' Turns the source account (t1..t4) into a dependent sub-group of the target account
    ''' (t8..t12, group t13): erorr picks the mode. Modes 1 and 3 move every ledger (1) or detail
    ''' account (3) under the source, modes 2/5 the ledger t3, modes 4/6 the detail account t4. Each
    ''' moved account becomes a new sub-group of group t13 under its own name (modes 5 and 6 use
    ''' the existing sub-group t14), linked to the target account; update_m / update_t move every
    ''' reference, and the source account row is removed from the chart.
    ''' </summary>
    Private Sub taviz()
        ' erorr runs first, so a failed validation leaves the database untouched.
        If Not erorr() Then Exit Sub
        ' A No answer at the confirmation prompt ends the method before any query runs.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید تعویض کد انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub

        ' Modes 1, 2 and 5 work on ledger rows in moein_hasab. Every other value of number_halat
        ' takes the detail-account branch.
        Dim moein As Boolean = (number_halat = "1" Or number_halat = "2" Or number_halat = "5")
        Dim src As DataTable
        If moein Then
            ' In mode 1 the code_m condition is left out, so every ledger under g1/k1 is returned.
            ' @m is still bound but unused. Both branches alias their columns to code and name so
            ' the loop reads the same fields.
            src = QryTable("select code_m as code, name_m as name from moein_hasab where code_g=@g and code_k=@k" & If(number_halat = "1", "", " and code_m=@m") & " and " & OrgWhere, OrgValues("@g", g1, "@k", k1, "@m", m1))
        Else
            ' In mode 3 the code_t condition is dropped, returning every detail account under m1.
            ' Otherwise the single account t1_1 is selected.
            src = QryTable("select code_t as code, name_t as name from tafsili_hasab where code_g=@g and code_k=@k and code_m=@m" & If(number_halat = "3", "", " and code_t=@t") & " and " & OrgWhere, OrgValues("@g", g1, "@k", k1, "@m", m1, "@t", t1_1))
        End If
        ' With no source rows nothing has been written yet. The method reports an error and stops
        ' before any change.
        If src.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "حساب مبدا یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Each source row is a complete move on its own: sub-group, link, reference rewrite, then
        ' delete. A failure partway through a later row leaves the earlier rows already moved.
        For Each r As DataRow In src.Rows
            ' update_m reads code_update in its WHERE clauses, so it must hold this row's code
            ' before update_m or update_t runs.
            code_update = r("code").ToString.Trim
            If number_halat = "5" Or number_halat = "6" Then
                ' Modes 5 and 6 reuse the sub-group typed in t14, and no new sub-group row is
                ' inserted. Val turns an empty box into 0, which gives "0".
                code_insert = Val(t14.Text).ToString
            Else
                ' The new sub-group code is the group's highest code_m plus 1; a maximum of 7
                ' gives "8". When the group has no rows, max returns NULL, its text is empty, Val
                ' gives 0, and the code becomes "1".
                code_insert = (Val(QryTable("select max(code_m) from zirgroh_vabaste where code_groh=@groh and " & OrgWhere, OrgValues("@groh", v1_2)).Rows(0)(0).ToString) + 1).ToString
                ' The insert runs in the same iteration, before the next row computes its code.
                ' That next row then sees this code as the new maximum and takes the one after it.
                ' The sub-group keeps the source account's name, with an empty sharh and gofl 0.
                QryTable("insert into zirgroh_vabaste(salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy,code_groh,DateSabt) values(@salmali,@code,@name,'',0,@code_a,@code_sh,@code_b,@code_da,@code_dy,@groh,@date)", _
                         OrgValues("@code", Val(code_insert), "@name", r("name").ToString.Trim, "@groh", v1_2, "@date", set_data.date_roze))
            End If
            ' A link between this sub-group and the target account is created only when none
            ' exists yet. This keeps a reused sub-group in modes 5 and 6 from gaining duplicate
            ' links.
            If QryTable("select code_zirgroh from ertabat_zirgroh_vabaste where code_groh=@groh and code_zirgroh=@zir and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2 and " & OrgWhere, _
                        OrgValues("@groh", v1_2, "@zir", Val(code_insert), "@g", g2, "@k", k2, "@m", m2, "@t", t1_2, "@t2", t2_2)).Rows.Count < 1 Then
                ' The new link row stores ertabat 1 and the target's code_hash key. It is filtered
                ' by salmali through OrgWhere, unlike the rewrites in update_m.
                QryTable("insert into ertabat_zirgroh_vabaste(salmali,code_groh,code_zirgroh,code_g,code_k,code_m,code_t,code_t2,ertabat,code_h,code_a,code_sh,code_b,code_da,code_dy) values(@salmali,@groh,@zir,@g,@k,@m,@t,@t2,1,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy)", _
                         OrgValues("@groh", v1_2, "@zir", Val(code_insert), "@g", g2, "@k", k2, "@m", m2, "@t", t1_2, "@t2", t2_2, "@code_h", Form_tarif_hasab.code_hasab(g2, k2, m2, t1_2, t2_2)))
            End If
            ' References are repointed before the source row is deleted. The delete therefore runs
            ' only after every stored use has been moved to the target.
            If moein Then
                update_m()
                ' code_update was read as text, so Val turns it back into a number for the code_m
                ' parameter.
                QryTable("delete from moein_hasab where code_g=@g and code_k=@k and code_m=@m and " & OrgWhere, OrgValues("@g", g1, "@k", k1, "@m", Val(code_update)))
            Else
                update_t()
                ' A detail account is identified by its ledger m1 plus its own code, so m1 stays
                ' in this delete's filter.
                QryTable("delete from tafsili_hasab where code_g=@g and code_k=@k and code_m=@m and code_t=@t and " & OrgWhere, OrgValues("@g", g1, "@k", k1, "@m", m1, "@t", Val(code_update)))
            End If
        Next
        ' The success message appears only after every source row has been moved.
        Pmsgbox.ShowMessage(1, "تعویض کد انجام شد", "پيغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ' Clearing the state here means a leftover code_update or code_insert from this run cannot
        ' reach the next one.
        reset()
    End Sub

    ''' <summary>Empties both tabs' account boxes and the chosen codes, ready for the next change.</summary>
    Private Sub reset()
        ' Both tabs' code and name boxes are included, whichever tab was used. The array lists
        ' each box explicitly, so a box added later must be added here as well.
        For Each tb As Control In New Control() {t1, t2, t3, t4, n1, n2, n3, n4, t8, t9, t10, t11, t12, t13, t14, n8, n9, n10, n11, n12, n13, n14, TA1, TA2, TA3, TA4}
            tb.Text = ""
        Next
        ' number_halat is cleared along with the two codes, so the next run has to go through
        ' erorr to set a mode again.
        code_insert = "" : code_update = "" : number_halat = ""
        ' Both sets of stored account codes are emptied: the set ending in 1 and the set ending in
        ' 2.
        ga1 = "" : ka1 = "" : ma1 = "" : ta11 = "" : ta21 = "" : va11 = "" : va21 = ""
        ga2 = "" : ka2 = "" : ma2 = "" : ta12 = "" : ta22 = "" : va12 = "" : va22 = ""
        ' Focus goes to the first box of whichever tab is showing, so the user can begin the next
        ' entry there.
        If TabControl1.SelectedTabIndex = 0 Then t1.Focus() Else TA1.Focus()
    End Sub

End Class
