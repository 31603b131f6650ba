' Computes budget totals for the current code_a, code_sh, code_b, code_da, code_dy keys and fiscal
' year id_salmali, and decides whether the form can be edited when it opens. The Shown handler
' reads the start year from sal_mali and finds the two earlier fiscal-year codes. It labels the
' grid columns by year, then reads or creates the budje_date row and sets the lock state. It calls
' set_jammablag last, which sums several budget tables into text boxes, derives balances from them
' and applies read-only rules to the grid's current row. FormClosing deletes this user's FrmFlag
' row unless the form opened locked.
Option Compare Text

Imports calriro.ClsFunction
Imports System.Data.SqlClient
Imports System.Math
Imports Janus.Windows.GridEX

Partial Public Class Form_Budget_Pishnahadi_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each derived box below re-reads the text of boxes filled earlier in this Sub, so the order
    ''' of the assignments matters.
    ''' </summary>
    Sub set_jammablag()

        ' The code_k=1 sum further down has no code_g filter, so it depends on these code_g=0 rows
        ' being removed first.
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazinejari  where code_g=0", DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_daramad  where code_g=0", DataType.DataTable)
        objDbfunctions.FunQry("delete  from budje_pishnahadi_hazineomrani_manabetamin  where code_g=0", DataType.DataTable)

        'mab pishnadi
        Dim reader As DataTable = New DataTable
        ' Sums mab_boje_p over the code_g>0 revenue rows. A NULL sum comes back empty, and Val
        ' turns it into 0.
        reader = objDbfunctions.FunQry(" select sum(mab_boje_p) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", DataType.DataTable)
        If reader.Rows.Count > 0 Then TextBoxX3.Text = Val(reader.Rows(0).Item(0).ToString) Else TextBoxX3.Text = ""

        Dim readerik As DataTable = New DataTable
        ' These stay 0 when budje_masaref has no matching row, so the two expense boxes then show
        ' only their own sums.
        Dim mabPh As Double = 0
        Dim mabPd As Double = 0


        ' Each amount is split by its percentage: the share goes to the ...h column and the
        ' remainder to the ...d column, each rounded to whole units. For example, MabP=1000 with
        ' darsadp=30 gives MabPh=300 and MabPd=700. Only rows with Id between 3 and 7 (exclusive)
        ' or Id=-2 count, and only MabPh and MabPd are used.
        readerik = objDbfunctions.FunQry(" select round(sum(MabP*darsadp)/100,0) as MabPh ,round(sum(MabMs*darsadmd)/100,0) as MabMsh ,round(sum(MabMtP*darsadmtp)/100,0) as MabMtPh,round(sum(MabMt*darsadmt)/100,0) as MabMth,  round(sum(MabP*(100-darsadp))/100,0) as MabPd ,round(sum(MabMs*(100-darsadmd))/100,0) as MabMsd ,round(sum(MabMtP*(100-darsadmtp))/100,0) as MabMtPd,round(sum(MabMt*(100-darsadmt))/100,0) as MabMtd    from  budje_masaref   where  ((Id>3 and Id<7) or Id=-2) and   salmali='" & id_salmali & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If readerik.Rows.Count > 0 Then

            mabPh = Val(readerik.Rows(0).Item("MabPh").ToString)
            mabPd = Val(readerik.Rows(0).Item("MabPd").ToString)


        End If


        ' The code_k=1 rows form one expense group topped up by mabPh. The code_k<>1 rows further
        ' down form the other group, topped up by mabPd.
        reader = objDbfunctions.FunQry("select sum(mab_pishnadi) from budje_pishnahadi_hazinejari  where    code_k=1 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", DataType.DataTable)
        ' An aggregate with no GROUP BY returns one row even when nothing matches. Its NULL comes
        ' back as an empty string, Val turns that into 0, and the box then shows just mabPh.
        If reader.Rows.Count > 0 Then TextBoxX7.Text = Val(reader.Rows(0).Item(0).ToString) + mabPh Else TextBoxX7.Text = mabPh

        ' Weights each revenue row by its sahm_jari percentage, so mab_boje_p=2000 with
        ' sahm_jari=40 adds 800.
        reader = objDbfunctions.FunQry("select round(sum(mab_boje_p*sahm_jari)/100,0) from budje_pishnahadi_daramad where code_g>0 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", DataType.DataTable)
        If reader.Rows.Count > 0 Then TextBoxX6.Text = Val(reader.Rows(0).Item(0).ToString) Else TextBoxX6.Text = ""
        'jam ins
        reader = objDbfunctions.FunQry(" select sum(mab_pishnadi) from budje_pishnahadi_hazinejari where code_k<>1 and  code_g>0 and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", DataType.DataTable)
        ' This follows the same NULL-to-0 pattern as TextBoxX7, so with no rows the box shows
        ' mabPd alone.
        If reader.Rows.Count > 0 Then TextBoxX10.Text = Val(reader.Rows(0).Item(0).ToString) + mabPd Else TextBoxX10.Text = mabPd

        ' Replace strips thousands separators before parsing, because Val stops at the first comma
        ' ("1,000" gives 1). For example, X3=5000 and X6=3000 give X9=2000.
        TextBoxX9.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX6.Text, ",", ""))
        ' Continuing the example, X7=2500 gives X5=500, and X10=1500 gives X8=500.
        TextBoxX5.Text = Val(Replace(TextBoxX6.Text, ",", "")) - Val(Replace(TextBoxX7.Text, ",", ""))
        TextBoxX8.Text = Val(Replace(TextBoxX9.Text, ",", "")) - Val(Replace(TextBoxX10.Text, ",", ""))

        ' X1 is the sum of both expense groups: 2500+1500=4000 in the example.
        TextBoxX1.Text = Val(Replace(TextBoxX7.Text, ",", "")) + Val(Replace(TextBoxX10.Text, ",", ""))




        ' X2 works out to X5+X8 by construction: 5000-4000=1000=500+500.
        TextBoxX2.Text = Val(Replace(TextBoxX3.Text, ",", "")) - Val(Replace(TextBoxX1.Text, ",", ""))


        ' If the grid has no current row, or cell 10 holds no value, the access throws and the
        ' empty Catch silently skips the row rules.
        Try
            ' When sabt_form is True, the whole current row is locked.
            If sabt_form Then
                DataGridView1.CurrentRow.ReadOnly = True
                DataGridView1.CurrentCell.ReadOnly = True

            Else
                DataGridView1.CurrentRow.ReadOnly = False
                DataGridView1.CurrentCell.ReadOnly = False


                ' In edit mode cells 0 and 1 stay locked on every row.
                DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                DataGridView1.CurrentRow.Cells(1).ReadOnly = True

                ' Rows whose column 10 is not 1 also lock cells 2, 4 and 6. A row with 1 there
                ' keeps them editable.
                If Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 1 Then
                    DataGridView1.CurrentRow.Cells(4).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(2).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(6).ReadOnly = True
                End If
                If sal_gagl Then
                    Exit Sub
                End If

                If sal_magabl Then
                    Exit Sub
                End If

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' When flag is True the form opened read-only and Shown inserted no FrmFlag row, so nothing is
    ''' deleted.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_hazinejari_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If flag = False Then
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & "'   and CodeKarbar =" & code & "  and code ='0' and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        End If

    End Sub
    ''' <summary>
    ''' sabt_form is held True during the combo setup and reset to False afterwards, so the lock
    ''' checks below start from an editable state.
    ''' </summary>
    Private Sub Form_Budget_Pishnahadi_hazinejari_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If salmali >= 1402 And set_narmafzar.NoeMali = 3 Then
        End If

        ComboBox9.SelectedIndex = 0
        sabt_form = True
        LabelX13.Text = ArgaBe

        Dim reader As DataTable = New DataTable
        reader = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code=" & Val(id_salmali) & " ", DataType.DataTable)
        If reader.Rows.Count > 0 Then
            ' sal is the first four characters of shoro, so shoro must start with the year. If no
            ' row matches, sal keeps its earlier value.
            sal = Val(Mid(reader.Rows(0).Item(0).ToString, 1, 4))
        End If

        ' These are reset before the lookups so that codes from an earlier showing do not remain.
        sal_gagl = False
        sal_magabl = False
        code_sal_gabl = 0
        code_sal_magabl = 0

        ' Looks for the fiscal year starting in sal-1 (for sal=1402, a shoro beginning with 1401).
        ' ORDER BY code DESC makes the highest code win when several match.
        reader = objDbfunctions.FunQry(" select shoro,code from sal_mali where SUBSTRING(shoro, 1, 4) ='" & sal - 1 & "'  and  code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY code DESC ", DataType.DataTable)
        If reader.Rows.Count > 0 Then
            sal_gagl = True
            code_sal_gabl = Val(reader.Rows(0).Item(1).ToString)
        End If


        ' This is the same lookup for sal-2, filling sal_magabl and code_sal_magabl.
        reader = objDbfunctions.FunQry(" select shoro,code from sal_mali where SUBSTRING(shoro, 1, 4) ='" & sal - 2 & "'  and code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ORDER BY code DESC ", DataType.DataTable)
        If reader.Rows.Count > 0 Then
            sal_magabl = True
            code_sal_magabl = Val(reader.Rows(0).Item(1).ToString)
        End If


        DataGridView11.Columns(1).HeaderText = "عملکرد قطعی"
        DataGridView11.Columns(2).HeaderText = "مصوب "


        DataGridView11.Columns(3).HeaderText = "مبلغ پیشنهادی"

        ' Columns 3, 5 and 7 are labelled with years sal-2, sal-1 and sal. Columns 14 and 15 use
        ' the same offsets.
        DataGridView1.Columns(3).HeaderText = "سال " & sal - 2
        DataGridView1.Columns(5).HeaderText = "سال " & sal - 1
        DataGridView1.Columns(7).HeaderText = "سال " & sal


        DataGridView1.Columns(14).HeaderText = "عملکرد سه ماه آخر " & sal - 2
        DataGridView1.Columns(15).HeaderText = "عملکرد نه ماه اول " & sal - 1

        ComboBoxEx1.SelectedIndex = 0

        sabt_form = False
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
        TextBoxX20.Enabled = False
        ToolStripButton5.Enabled = True

        ToolStripButton10.Visible = False
        ' ToolStripButton10 is shown only when NoeMali is 3, and it is hidden again below if the
        ' proposal is already registered.
        If set_narmafzar.NoeMali = 3 Then
            ToolStripButton10.Visible = True
        End If

        'set tarikh 
        reader = objDbfunctions.FunQry("select  date_pishnahadi,sabt_hazinejari_pishnahadi from budje_date where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", DataType.DataTable)
        If reader.Rows.Count > 0 Then
            TextBoxX20.Text = Trim(reader.Rows(0).Item(0).ToString)
            ' A true sabt_hazinejari_pishnahadi switches to view mode: saving is disabled and
            ' printing is enabled.
            If reader.Rows(0).Item(1) = True Then
                sabt_form = True

                SaveToolStripButton.Enabled = False
                ToolStripButton1.Enabled = True
                ToolStripButton3.Enabled = False
                PrintToolStripButton.Enabled = True
                TextBoxX20.Enabled = False

                ToolStripButton5.Enabled = False

                ToolStripButton10.Visible = False


            End If
        Else
            ' With no budje_date row yet, one is created with date_roze and a registered flag of
            ' 0, so later openings take the branch above.
            TextBoxX20.Text = date_roze
            Dim sqlSelect1 As SqlCommand = New SqlCommand
            sqlSelect1.Connection = setcon()
            sqlSelect1.CommandText = "insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy, date_pishnahadi, sabt_hazinejari_pishnahadi)values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy, @date_pishnahadi, @sabt_hazinejari_pishnahadi)"
            sqlSelect1.CommandType = CommandType.Text
            sqlSelect1.Parameters.AddWithValue("@salmali", Val(id_salmali))
            sqlSelect1.Parameters.AddWithValue("@code_a", code_a)
            sqlSelect1.Parameters.AddWithValue("@code_sh", code_sh)
            sqlSelect1.Parameters.AddWithValue("@code_b", code_b)
            sqlSelect1.Parameters.AddWithValue("@code_da", code_da)
            sqlSelect1.Parameters.AddWithValue("@code_dy", code_dy)
            sqlSelect1.Parameters.AddWithValue("@date_pishnahadi", Trim(TextBoxX20.Text))
            sqlSelect1.Parameters.AddWithValue("@sabt_hazinejari_pishnahadi", 0)

            sqlSelect1.ExecuteNonQuery()

        End If

        ' A stored but blank date falls back to date_roze.
        If TextBoxX20.Text.Trim = "" Then
            TextBoxX20.Text = date_roze
        End If

        Dim dgvStyle1 As New DataGridViewCellStyle
        dgvStyle1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvStyle1

        ' flag False means this instance holds a FrmFlag row that FormClosing must delete.
        flag = False

        Dim reader1 As DataTable = New DataTable
        ' A budje_date row with flag_sabt='1' for these keys and year forces read-only mode.
        reader1 = objDbfunctions.FunQry("select flag_hazinejari from budje_date  where ( flag_sabt='1') and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & " ", DataType.DataTable)

        ' A FrmFlagShow row for the same form, keys and year under a different CodeKarbar also
        ' forces read-only mode.
        reader = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and CodeKarbar <>" & code & " and code ='0' and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)

        ' Setting flag True here keeps FormClosing from deleting a row that this instance never
        ' inserted.
        If reader.Rows.Count > 0 Or reader1.Rows.Count > 0 Then
            sabt_form = True

            SaveToolStripButton.Enabled = False
            ToolStripButton1.Enabled = True
            ToolStripButton3.Enabled = False
            PrintToolStripButton.Enabled = True
            TextBoxX20.Enabled = False
            flag = True
            ToolStripButton5.Enabled = False
        Else
            ' Otherwise this user claims the form with a FrmFlag row, which FormClosing deletes.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code & "','" & Me.Name.Trim & "','0','" & id_salmali & "','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", DataType.DataTable)
        End If
        ' Totals run last, after sabt_form has its final value, because set_jammablag uses it to
        ' lock the grid row.
        set_jammablag()

    End Sub

End Class
