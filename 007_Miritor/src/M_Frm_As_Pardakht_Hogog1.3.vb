' A payroll form for payment headers and their detail rows. On load it copies the five scope codes
' from set_data into the form's fields and sends DDL that builds three tables and a summing view.
' On show it sets the visibility of the t3 group from set_narmafzar.NoeMali and enables
' ToolStripButton1 from the matching samat row, then calls reset. reset and set_sabt decide which
' inputs and toolbar buttons can be used. set_sabt looks up the header for the code in t1 and
' locks editing when that header has a document number, or has its flag set outside edit mode.
' Every query is filtered by the same five code_* values.
Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The code_a..code_dy fields are filled first, so anything that reads them later in this form
    ''' uses the scope that was current when the form loaded.
    ''' </summary>
    Private Sub M_Frm_As_Pardakht_Hogog1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy

        ' TDeh takes a one-time copy of the text in the main payroll window's ToolStripTextBox4.
        ' Later changes in that textbox are not reflected here.
        TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
        Dim q As String

        ' q starts as Nothing, and VB's & treats Nothing as an empty string. The batch holds three
        ' CREATE TABLE statements, each followed by an ALTER TABLE that adds its clustered primary
        ' key.
        q = q & " CREATE TABLE [dbo].[p_As_Pardakht_HogogMazya_sarbarg]"
        q = q & " ("
        q = q & " [salmali] [int] NOT NULL,"
        q = q & " [code] [int] NOT NULL,"
        q = q & " [sal] [int] NULL,"
        q = q & " [mah] [int] NULL,"
        ' sh_sanad and flag default to 0. set_sabt reads exactly these two columns to decide
        ' whether a header is locked.
        q = q & " [noe_mande] [int] NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_sarbarg_noe_mande] DEFAULT ((0)),"
        q = q & " [sh_sanad] [int] NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_sarbarg_sh_sanad] DEFAULT ((0)),"
        q = q & " [flag] [bit] NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_sarbarg_flag] DEFAULT ((0)),"
        q = q & " [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_sarbarg_code_a] DEFAULT ((0)),"
        q = q & " [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_sarbarg_code_sh] DEFAULT ((0)),"
        q = q & " [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_sarbarg_code_b] DEFAULT ((0)),"
        q = q & " [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_sarbarg_code_da] DEFAULT ((0)),"
        q = q & " [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_sarbarg_code_dy] DEFAULT ((0)),"
        ' salAs and mahAs are NOT NULL with default 0, unlike sal and mah, which may be NULL.
        q = q & " [salAs] [int] NOT NULL CONSTRAINT [DF__p_As_Pard__salAs__142AF499] DEFAULT ((0)),"
        q = q & " [mahAs] [int] NOT NULL CONSTRAINT [DF__p_As_Pard__mahAs__151F18D2] DEFAULT ((0))"
        q = q & " )"
        ' The header key is salmali, code and the five code_* columns. The same code and salmali
        ' can therefore exist once per distinct code_a..code_dy combination.
        q = q & " ALTER TABLE [dbo].[p_As_Pardakht_HogogMazya_sarbarg] ADD CONSTRAINT [PK_p_As_Pardakht_HogogMazya_sarbarg_1] PRIMARY KEY CLUSTERED  ([salmali], [code], [code_a], [code_sh], [code_b], [code_da], [code_dy])"
        q = q & " CREATE TABLE [dbo].[p_As_Pardakht_HogogMazya]"
        q = q & " ("
        q = q & " [salmali] [int] NOT NULL,"
        q = q & " [code] [numeric] (18, 0) NOT NULL,"
        q = q & " [code_p] [nvarchar] (20) COLLATE Arabic_CI_AS NOT NULL,"
        ' These five amount columns allow NULL. They feed the magdar sum in the view, where a
        ' single NULL operand makes the whole SQL sum NULL.
        q = q & " [mabalg_joze] [numeric] (18, 0) NULL,"
        q = q & " [azafekari] [numeric] (18, 0) NULL,"
        q = q & " [mamoriat] [numeric] (18, 0) NULL,"
        q = q & " [jime] [numeric] (18, 0) NULL,"
        q = q & " [eidi] [numeric] (18, 0) NULL,"
        q = q & " [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_code_a] DEFAULT ((0)),"
        q = q & " [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_code_sh] DEFAULT ((0)),"
        q = q & " [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_code_b] DEFAULT ((0)),"
        q = q & " [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_code_da] DEFAULT ((0)),"
        q = q & " [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_HogogMazya_code_dy] DEFAULT ((0)),"
        ' All columns from here on are NOT NULL with default 0, so inserts that omit them store
        ' zero.
        q = q & " [sepordeBarhogog] [numeric] (18, 0) NOT NULL CONSTRAINT [DF__p_As_Pard__sepor__2DBC1B59] DEFAULT ((0)),"
        q = q & " [Bime] [numeric] (18, 0) NOT NULL CONSTRAINT [DF__p_As_Parda__Bime__3863C2CF] DEFAULT ((0)),"
        q = q & " [Maliyat] [numeric] (18, 0) NOT NULL CONSTRAINT [DF__p_As_Pard__Maliy__3957E708] DEFAULT ((0)),"
        q = q & " [azafekarin] [numeric] (18, 0) NOT NULL CONSTRAINT [DF__p_As_Pard__azafe__74E25109] DEFAULT ((0)),"
        q = q & " [mamoriatn] [numeric] (18, 0) NOT NULL CONSTRAINT [DF__p_As_Pard__mamor__75D67542] DEFAULT ((0)),"
        q = q & " [jimen] [numeric] (18, 0) NOT NULL CONSTRAINT [DF__p_As_Pard__jimen__76CA997B] DEFAULT ((0)),"
        q = q & " [eidin] [numeric] (18, 0) NOT NULL CONSTRAINT [DF__p_As_Pard__eidin__77BEBDB4] DEFAULT ((0)),"
        q = q & " [mabalg_jozen] [numeric] (18, 0) NOT NULL CONSTRAINT [DF__p_As_Pard__mabal__78B2E1ED] DEFAULT ((0)),"
        q = q & " [PayanKar] [numeric] (18, 0) NOT NULL CONSTRAINT [DF__p_As_Pard__Payan__0692B1B7] DEFAULT ((0)),"
        q = q & " [PayanKarn] [numeric] (18, 0) NOT NULL CONSTRAINT [DF__p_As_Pard__Payan__0786D5F0] DEFAULT ((0)),"
        q = q & " [refahi] [numeric] (18, 0) NOT NULL CONSTRAINT [DF__p_As_Pard__refah__1BCB88F7] DEFAULT ((0))"
        q = q & " )"
        ' The detail key is the header key plus code_p. One header row can therefore own many
        ' detail rows, one per code_p.
        q = q & " ALTER TABLE [dbo].[p_As_Pardakht_HogogMazya] ADD CONSTRAINT [PK_p_As_Pardakht_HogogMazya] PRIMARY KEY CLUSTERED  ([salmali], [code], [code_p], [code_a], [code_sh], [code_b], [code_da], [code_dy])"
        q = q & " CREATE TABLE [dbo].[p_As_Pardakht_mazayahogo]"
        q = q & " ("
        q = q & " [code] [numeric] (18, 0) NOT NULL,"
        q = q & " [name_mazaya] [nvarchar] (150) COLLATE Arabic_CI_AS NOT NULL,"
        q = q & " [salmali] [int] NOT NULL,"
        q = q & " [code_a] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_mazayahogo_code_a] DEFAULT ((0)),"
        q = q & " [code_sh] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_mazayahogo_code_sh] DEFAULT ((0)),"
        q = q & " [code_b] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_mazayahogo_code_b] DEFAULT ((0)),"
        q = q & " [code_da] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_mazayahogo_code_da] DEFAULT ((0)),"
        q = q & " [code_dy] [char] (10) COLLATE Arabic_CI_AS NOT NULL CONSTRAINT [DF_p_As_Pardakht_mazayahogo_code_dy] DEFAULT ((0))"
        q = q & " )"
        ' Here name_mazaya is part of the key. The same code may appear several times within one
        ' salmali and scope, provided the names differ.
        q = q & " ALTER TABLE [dbo].[p_As_Pardakht_mazayahogo] ADD CONSTRAINT [PK_p_As_Pardakht_mazayahogo] PRIMARY KEY CLUSTERED  ([code], [name_mazaya], [salmali], [code_a], [code_sh], [code_b], [code_da], [code_dy])"
        ' All three tables and their keys are sent in a single FunQry call. The view follows in a
        ' separate call.
        objDbfunctions.FunQry(q, ClsFunction.DataType.DataTable)


        ' CREATE VIEW must be the first statement in a SQL Server batch, which is why it is sent
        ' on its own. The inner join keeps only detail rows that have a header with the same
        ' salmali, code and five code_* values. Each kept row takes the header's sal and mah as
        ' sal_jari and mah_jari. For example, mabalg_joze 1000, azafekari 200, refahi 50 and zeros
        ' elsewhere give a magdar of 1250.
        q = " CREATE VIEW [dbo].[p_As_Pardakht_HogogMazya_Mohasebe] AS SELECT        p_As_Pardakht_HogogMazya.code_p, p_As_Pardakht_HogogMazya_sarbarg.sal AS sal_jari, p_As_Pardakht_HogogMazya_sarbarg.mah AS mah_jari,   " &
            " p_As_Pardakht_HogogMazya.mabalg_joze + p_As_Pardakht_HogogMazya.azafekari + p_As_Pardakht_HogogMazya.mamoriat + p_As_Pardakht_HogogMazya.jime + p_As_Pardakht_HogogMazya.eidi + dbo.p_As_Pardakht_HogogMazya.refahi+ dbo.p_As_Pardakht_HogogMazya.PayanKar AS magdar,    " &
            " p_As_Pardakht_HogogMazya_sarbarg.code_a, p_As_Pardakht_HogogMazya_sarbarg.code_sh, p_As_Pardakht_HogogMazya_sarbarg.code_b, p_As_Pardakht_HogogMazya_sarbarg.code_da,   " &
            " p_As_Pardakht_HogogMazya_sarbarg.code_dy, p_As_Pardakht_HogogMazya_sarbarg.code, p_As_Pardakht_HogogMazya_sarbarg.salmali, p_As_Pardakht_HogogMazya.mabalg_joze,    " &
            " p_As_Pardakht_HogogMazya.azafekari, p_As_Pardakht_HogogMazya.mamoriat, p_As_Pardakht_HogogMazya.jime, p_As_Pardakht_HogogMazya.eidi" &
            " FROM            p_As_Pardakht_HogogMazya INNER JOIN " &
                     " p_As_Pardakht_HogogMazya_sarbarg ON p_As_Pardakht_HogogMazya.salmali = p_As_Pardakht_HogogMazya_sarbarg.salmali AND p_As_Pardakht_HogogMazya.code = p_As_Pardakht_HogogMazya_sarbarg.code AND   " &
                     " p_As_Pardakht_HogogMazya.code_a = p_As_Pardakht_HogogMazya_sarbarg.code_a AND p_As_Pardakht_HogogMazya.code_sh = p_As_Pardakht_HogogMazya_sarbarg.code_sh AND     " &
                     " p_As_Pardakht_HogogMazya.code_b = p_As_Pardakht_HogogMazya_sarbarg.code_b AND p_As_Pardakht_HogogMazya.code_da = p_As_Pardakht_HogogMazya_sarbarg.code_da AND  " &
                     " p_As_Pardakht_HogogMazya.code_dy = p_As_Pardakht_HogogMazya_sarbarg.code_dy   "
        objDbfunctions.FunQry(q, ClsFunction.DataType.DataTable)
    End Sub
    Private Sub M_Frm_As_Pardakht_Hogog1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
    End Sub

    Private Sub Form_As_Pardakht_Hogog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' A NoeMali of 0 hides LabelX12, t3 and ButtonX5, and any other value shows them. A hidden
        ' t3 keeps its text, and set_sabt still reads it.
        If set_narmafzar.NoeMali = 0 Then
            LabelX12.Visible = False
            t3.Visible = False
            ButtonX5.Visible = False

        Else
            LabelX12.Visible = True
            t3.Visible = True
            ButtonX5.Visible = True

        End If
        Dim tt1 As New DataTable

        ' Each scope value has its single quotes doubled before it is placed inside the quoted SQL
        ' literals.
        tt1 = objDbfunctions.FunQry(" select * from samat where code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        If tt1.Rows.Count > 0 Then
            ' Column ordinal 11 of the samat row drives ToolStripButton1. When no samat row
            ' matches, the button keeps whatever state it already had.
            If tt1.Rows(0).Item(11) = False Then
                ToolStripButton1.Enabled = False
            Else
                ToolStripButton1.Enabled = True
            End If
        End If

        ' reset runs last, so the form opens in its cleared, non-edit state.
        reset()
    End Sub

    Private Sub reset()
        ' set_sabt disables ToolStripButton15 while edit_mod is True. So reset, including through
        ' the ToolStripButton15 click, does nothing during an edit.
        If Not ToolStripButton15.Enabled Then Exit Sub
        edit_mod = False

        ' t3 is cleared. Val gives 0, so ToolStripButton7/8/3 are disabled. The text is empty,
        ' so only the t8 amount decides whether set_sabt disables c3, c1 and t6.
        t3.Text = ""
        ' t1 is set to a space and then cleared, so it ends up empty. Val("") is 0, so set_sabt
        ' then looks up header code 0.
        t1.Text = " "

        t1.Clear()
        t2.Focus()
        ' set_sabt must follow the clearing of t1, t3 and edit_mod, because its enable decisions
        ' are computed from those values.
        set_sabt()

    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        reset()
    End Sub

    ''' <summary>
    ''' Computes the enabled state of every input and toolbar button. It uses the header row for
    ''' Val(t1.Text), the current salmali and scope, edit_mod, c2, t8 and t3. For example, t1 "12"
    ''' queries code='12'.
    ''' </summary>
    Private Sub set_sabt()

        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select sh_sanad,flag from p_As_Pardakht_HogogMazya_sarbarg where  code='" & Val(t1.Text) & "' and  salmali='" & set_data.id_salmali & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' A header counts as locked when sh_sanad is above 0, for example 5. It also counts as
            ' locked when flag is True and edit_mod is False. A flagged header can therefore still
            ' be edited once edit_mod is set.
            If Val(dt.Rows(0)(0).ToString()) > 0 Or (dt.Rows(0)(1) = True And edit_mod = False) Then
                ' In the locked state t1 stays enabled, so another code can be typed. All data
                ' inputs are disabled, and ToolStripButton11 is enabled only in this branch.
                t1.Enabled = True
                t2.Enabled = False
                t6.Enabled = False
                c1.Enabled = False
                t7.Enabled = False
                c2.Enabled = False
                c3.Enabled = False
                t9.Enabled = False
                t11.Enabled = False
                t12.Enabled = False
                t15.Enabled = False
                tt1.Enabled = False
                tt2.Enabled = False
                tt3.Enabled = False
                tt4.Enabled = False
                TextboxX_fensaroAll1.Enabled = False
                Combobox_fensaro1.Enabled = False
                ToolStripButton10.Enabled = False
                ToolStripButton11.Enabled = True
                ToolStripButton15.Enabled = True
                ToolStripButton2.Enabled = False

                BindingNavigatorMoveFirstItem.Enabled = True
                BindingNavigatorMovePreviousItem.Enabled = True
                BindingNavigatorMoveNextItem.Enabled = True
                BindingNavigatorMoveLastItem.Enabled = True


                ' This repeats the t3 rule at the end of the method, because the Exit Sub below
                ' skips it. ToolStripButton3 always follows ToolStripButton7.
                If Val(t3.Text) > 0 Then

                    ToolStripButton7.Enabled = True
                    ToolStripButton8.Enabled = True

                    ToolStripButton3.Enabled = ToolStripButton7.Enabled
                Else
                    ToolStripButton7.Enabled = False
                    ToolStripButton8.Enabled = False
                    ToolStripButton3.Enabled = ToolStripButton7.Enabled
                End If
                ' Leaving here skips the c2 and t8 rules, so a locked header keeps every input
                ' disabled whatever those controls hold.
                Exit Sub
            End If
        End If

        ' While editing, t1 is disabled so the key cannot change, ToolStripButton10 and
        ' ToolStripButton2 are on, and navigation is off. Outside edit mode the reverse holds,
        ' except that ToolStripButton11 stays off in both cases.
        If edit_mod = True Then
            t1.Enabled = False
            ToolStripButton10.Enabled = True
            ToolStripButton11.Enabled = False
            ToolStripButton15.Enabled = False
            ToolStripButton2.Enabled = True
            BindingNavigatorMoveFirstItem.Enabled = False
            BindingNavigatorMovePreviousItem.Enabled = False
            BindingNavigatorMoveNextItem.Enabled = False
            BindingNavigatorMoveLastItem.Enabled = False
        Else
            t1.Enabled = True
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = False
            ToolStripButton15.Enabled = True
            ToolStripButton2.Enabled = False
            BindingNavigatorMoveFirstItem.Enabled = True
            BindingNavigatorMovePreviousItem.Enabled = True
            BindingNavigatorMoveNextItem.Enabled = True
            BindingNavigatorMoveLastItem.Enabled = True
        End If
        ' Every input is enabled first. The rules below then disable subsets, so their order
        ' matters.
        t2.Enabled = True
        t6.Enabled = True
        c1.Enabled = True
        t7.Enabled = True
        c2.Enabled = True
        c3.Enabled = True
        t9.Enabled = True
        t11.Enabled = True
        t12.Enabled = True
        t15.Enabled = True
        tt1.Enabled = True
        tt2.Enabled = True
        tt3.Enabled = True
        tt4.Enabled = True
        TextboxX_fensaroAll1.Enabled = True
        Combobox_fensaro1.Enabled = True

        ' Only c2 index 0 enables the t11 to tt4 group and refreshes control_shomare_chek from
        ' samat. When no samat row matches, control_shomare_chek keeps its previous value.
        If c2.SelectedIndex = 0 Then
            Dim dt_ktrl_sh_chk As New DataTable
            dt_ktrl_sh_chk = objDbfunctions.FunQry("select kotrol_sh_chek from samat       where code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
            If dt_ktrl_sh_chk.Rows.Count > 0 Then
                control_shomare_chek = dt_ktrl_sh_chk.Rows(0).Item(0)
            End If
            t11.Enabled = True
            t12.Enabled = True
            t15.Enabled = True
            tt1.Enabled = True
            tt2.Enabled = True
            tt3.Enabled = True
            tt4.Enabled = True
        Else
            t11.Enabled = False
            t12.Enabled = False
            t15.Enabled = False
            tt1.Enabled = False
            tt2.Enabled = False
            tt3.Enabled = False
            tt4.Enabled = False
        End If
        ' Commas are stripped before conversion, so "1,250,000" becomes 1250000 and disables c3,
        ' c1 and t6. t8 must hold numeric text, because CDec cannot convert an empty string. VB's
        ' Or evaluates both sides, so this conversion runs even when t3 is not empty.
        If CDec(Replace(t8.Text, ",", "")) > 0 Or t3.Text <> "" Then
            c3.Enabled = False
            c1.Enabled = False
            t6.Enabled = False
        End If
        ' Val reads leading digits only, so "5x" enables ToolStripButton7, ToolStripButton8 and
        ' ToolStripButton3, while "abc" or an empty t3 gives 0 and disables them.
        If Val(t3.Text) > 0 Then

            ToolStripButton7.Enabled = True
            ToolStripButton8.Enabled = True

            ToolStripButton3.Enabled = ToolStripButton7.Enabled
        Else
            ToolStripButton7.Enabled = False
            ToolStripButton8.Enabled = False
            ToolStripButton3.Enabled = ToolStripButton7.Enabled
        End If
    End Sub

End Class
