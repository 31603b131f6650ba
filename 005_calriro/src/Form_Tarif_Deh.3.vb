' Removes every database row that belongs to one combination of five codes, across a fixed list of
' tables, when deletep runs. The five codes come from TextBox1, TextBox3, TextBox5, TextBox7 and
' TextBox9. Each code is trimmed and has its single quotes doubled once, and the same five strings
' are then spliced into every delete statement. Each statement goes to objDbfunctions.FunQry with
' ClsFunction.DataType.DataTable, one call per table in the written order, and nothing returned is
' kept. The text boxes are the only input the method reads, so they must hold the intended codes
' before it is called. Nothing in deletep asks for confirmation or reports how many rows were
' removed.
Partial Public Class Form_Tarif_Deh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' deletep takes no arguments and returns nothing; its whole effect is the 99 delete statements
    ''' it sends. A row is removed only where all five key columns equal the five codes, so a row
    ''' that differs in just one code stays. Being Private, it can only be called from code inside
    ''' Form_Tarif_Deh. There is no Try block here, so if a FunQry call throws, the method stops at
    ''' that statement. Every table listed after it then keeps its rows, and this method does not
    ''' undo the deletes already sent.
    ''' </summary>
    Private Sub deletep()

        ' Trim drops leading and trailing spaces, then Replace doubles each apostrophe so the
        ' value stays inside the quoted SQL literal it is placed in. For example, a box holding "
        ' 12'a " becomes 12''a, which the database reads back as 12'a. Without the doubling, an
        ' apostrophe in the box would end the literal early and break the statement text. This
        ' value is compared with code_a in every table.
        Dim codeA As String = Replace(Trim(TextBox1.Text), "'", "''")
        ' The value from TextBox3 is compared with code_sh in most tables but with code_sha in
        ' shobe, so a rename of that column has to be made statement by statement.
        Dim codeSh As String = Replace(Trim(TextBox3.Text), "'", "''")
        ' The value from TextBox5 is compared with code_b almost everywhere. bank names that
        ' column code_ba and shobe names it code_b1, yet the same codeB string is used for all of
        ' them.
        Dim codeB As String = Replace(Trim(TextBox5.Text), "'", "''")
        ' codeDa is compared with a column of the same name, code_da, in every statement below,
        ' unlike codeSh and codeB, whose column names vary by table.
        Dim codeDa As String = Replace(Trim(TextBox7.Text), "'", "''")
        ' TextBox9 supplies the last key part, matched against code_dy everywhere. Like the other
        ' four values, it is read and prepared once here, so every table below is filtered by
        ' exactly the same five strings.
        Dim codeDy As String = Replace(Trim(TextBox9.Text), "'", "''")

        ' Every statement follows this template: a table name, then five equality tests joined
        ' with and. With codes 12''a, 7, 3, 1 and 2, the text sent is " delete from samat where
        ' code_a='12''a'  and code_sh='7' and code_b='3' and code_da='1' and code_dy='2'". The
        ' separate " " pieces put a space before each and, which keeps the closing quote and the
        ' keyword apart. DataTable is asked for even though a delete yields no rows, and whatever
        ' FunQry returns is discarded.
        objDbfunctions.FunQry(" delete from samat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' bank is the only table whose third key column is written code_ba. The p_bank table
        ' further down uses code_b, and both are cleared for the same five codes.
        objDbfunctions.FunQry(" delete from bank where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_ba='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' shobe differs in two columns: code_sha takes codeSh and code_b1 takes codeB. p_shobe
        ' further down uses the common names. Copying this line as a template for another table
        ' would carry these two names along with it.
        objDbfunctions.FunQry(" delete from shobe where code_a='" & codeA & "' " & " and code_sha='" & codeSh & "'" & " " & "and code_b1='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' The doubled space before where here, and the ones after from in the statements below,
        ' are only extra whitespace in the SQL text and do not change what is deleted.
        objDbfunctions.FunQry(" delete from amzakonadegan  where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' From here on, every table name starts with p_ or P_, except pish_farz. All of them use
        ' the same five column names, code_a, code_sh, code_b, code_da and code_dy, so these
        ' statements differ only in the table name.
        objDbfunctions.FunQry(" delete from  p_sal_mali where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' Statements run one at a time, and each starts only after the previous FunQry call
        ' returns. The list order therefore fixes the order in which the tables lose their rows.
        objDbfunctions.FunQry(" delete from  p_av_moarefi_mazaya where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' A delete whose filter matches nothing removes no rows and is not an error in SQL, so a
        ' table with no data for this key is passed over and the method moves on to the next one.
        objDbfunctions.FunQry(" delete from  p_Sanavat_estekhdam_hesab where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_moarefi_morakhasi where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' A table name or column that the database does not recognise makes only that one
        ' statement fail. What FunQry does with such a failure decides whether the tables after it
        ' are still reached.
        objDbfunctions.FunQry(" delete from  p_sazeman where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' Table names mix upper and lower case, as in p_av_moarefi_Sanavat. If the database treats
        ' identifiers as case-sensitive, a new line must copy the exact case the schema uses.
        objDbfunctions.FunQry(" delete from  p_av_moarefi_Sanavat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_setSabt where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' Each code is placed inside quotes, so the database compares the column with a string
        ' literal. For a text column, a box holding 01 matches a stored 01 but not a stored 1.
        objDbfunctions.FunQry(" delete from  p_setsabt_morakhasi_avaldore where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_moarefi_taahodat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_shahr where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_moarefi_vam where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' p_shobe is filtered on code_b and code_sh like its neighbours, not on code_b1 and
        ' code_sha as shobe is at the top.
        objDbfunctions.FunQry(" delete from  p_shobe where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_morakhasi_khososiat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_shogl where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_morakhasi_mojavez where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_taahodat_estekhdam_hesab where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_morakhasie_avale_dore where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' Worked case: with the boxes at 12'a, 7, 3, 1 and 2, a p_tagvim_datagrid row holding
        ' 12'a, 7, 3, 1 and 9 is kept, because code_dy differs and all five tests must hold for a
        ' row to go.
        objDbfunctions.FunQry(" delete from  p_tagvim_datagrid where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_sanavat_avaleDore where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_tagvim_rooz where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_Sanavat_khososiat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_tamin_ejtemai where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_sanavat_tarikh where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' P_zamayem is written with a capital P, unlike the other names. The text is sent exactly
        ' as written, so any case rule of the database applies to it.
        objDbfunctions.FunQry(" delete from  P_zamayem where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_tatili where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_taahodat_khososiat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_vahed_sazemani where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_vam_fardi where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_vam_estekhdam_hesab where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_vam_fardi_kasr where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_vam_fardi_tadil where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_vam_khososiat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' The p_av*_mohasebat tables from here down to p_avvam_mohasebat are cleared one after
        ' another, with the same five tests as every other p_ table.
        objDbfunctions.FunQry(" delete from  p_avEydi_mohasebat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_avkosorat_mohasebat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_avmazaya_mohasebat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_avSanavat_mohasebat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_avtaahodat_mohasebat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_avvam_mohasebat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' p_bank is a separate table from the bank cleared near the top, and its third column is
        ' code_b rather than code_ba. Both are emptied of this key.
        objDbfunctions.FunQry(" delete from  p_bank where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_darsade_bazneshastegi where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' The p_ep_ group that starts here runs through p_ep_tahsilat. p_ep_Bank and p_Ep_sayer
        ' spell the prefix with different capitals, and each name is used exactly as written.
        objDbfunctions.FunQry(" delete from  p_ep_adres where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_ep_Bank where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_ep_bime_darmani where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_ep_bime_Ejtemai where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_ep_bime_sarbarg where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_ep_famil where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_ep_hasab where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_ep_maliat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' pish_farz has no p_ prefix, and p_pishfarz is cleared later as a separate table.
        ' Dropping either line would leave that table's rows for this key in place.
        objDbfunctions.FunQry(" delete from  pish_farz where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_ep_sabege where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_Ep_sayer where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_ep_tahsilat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_etelaate_maliat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_etlate_persnel where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_poste_sazemani where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' The p_Ev_ tables from here through p_Ev_taahodat_hokm_kosor follow the same template.
        ' They sit in the middle of the run, so a failure raised in an earlier statement keeps
        ' them untouched.
        objDbfunctions.FunQry(" delete from  p_Ev_Ahkam_Hogog where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_Ev_Ahkam_Moshakhasat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_Ev_Ahkam_Sayer where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_Ev_Anvae_Hokm where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_Ev_Etelaate_Mahane where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_Ev_Hokm_Kosor_moshakhasat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_Ev_kosorat_hokm_kosor where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_Ev_taahodat_hokm_kosor where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' The *_estekhdam_hesab tables are spread through the list rather than grouped: p_Sanavat,
        ' p_taahodat, p_vam, p_Eydi, p_kosorat and p_mazaya each appear on their own line, and
        ' every one is cleared with the same key.
        objDbfunctions.FunQry(" delete from  p_Eydi_estekhdam_hesab where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_gorohe_maliati where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_hageBime_taminEjtemai where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_jadval_peyvastmaliat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_jadvale_maliati where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_kargah where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_keshvar where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_khadamat_darmani where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_kosorat_estekhdam_hesab where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' The p_As_Pardakht_ and p_M_Mohasebe_ tables alternate from here to p_M_Mohasebe_Moavage.
        ' The order changes only the sequence of deletes, not which rows match.
        objDbfunctions.FunQry(" delete from  p_As_Pardakht_alalhasab where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_M_Mohasebe_Hogog where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_As_Pardakht_Hogog where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_M_Mohasebe_Hogog_gozaresh where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_As_Pardakht_Hogog_sarbarg where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_M_Mohasebe_Hogog_sarbarg where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_As_Pardakht_mazaya where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_M_Mohasebe_Moavage where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_eydi_khososiat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' From here the list mixes single-purpose tables such as p_madrak and p_mahal with
        ' p_av_*_khososiat ones, all filtered by the same five strings prepared at the top.
        objDbfunctions.FunQry(" delete from  p_madrak where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_karkard where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_mahal where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_mazaya_estekhdam_hesab where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_karkard_khososiat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_ostan where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_kosorat_khososiat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_pishfarz where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_mazaya_khososiat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_av_moarefi_eydi where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_raste where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' p_estekhdam is cleared near the end of the list, after all the *_estekhdam_hesab tables,
        ' because statements run strictly in the order written.
        objDbfunctions.FunQry(" delete from  p_estekhdam where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry(" delete from  p_reshte where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

        ' This is the last delete. The method then returns with no result, and nothing inside
        ' deletep clears the text boxes or reloads data on the form. To add a table, copy a p_
        ' line and change only the name, keeping the quotes around each code and the space before
        ' each and.
        objDbfunctions.FunQry(" delete from  p_av_moarefi_kosorat where code_a='" & codeA & "' " & " and code_sh='" & codeSh & "'" & " " & "and code_b='" & codeB & "'" & " " & "and code_da='" & codeDa & "'" & " " & "and code_dy='" & codeDy & "'", ClsFunction.DataType.DataTable)

    End Sub

End Class
