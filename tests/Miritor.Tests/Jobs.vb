Imports System.Reflection
Imports Miritor

' The payroll's jobs as a person does them from the payroll window: each returns the stages that
' open the job's window from its menu item, fill it and press its buttons.
Partial Public Class PayrollTests
    ' "انواع استخدام": an employment type of the council (its main kind, قراردادی); early, its
    ' option to pay a month before the previous month's voucher.
    Private Shared Function EmploymentType(ByVal name As String, Optional ByVal early As Boolean = False) As Stage()
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "انواعاستخدامToolStripMenuItem1")),
                Window(Of B_Frm_Estekhtam)(Sub(f)
                                               Click(f, "NewToolStripButton")
                                               Field(Of ComboBox)(f, "c10").SelectedIndex = 0
                                               Field(Of Control)(f, "TextBox2").Text = name
                                               Field(Of CheckBox)(f, "CheckBx1").Checked = early
                                               Click(f, "SaveToolStripButton")
                                               f.Close()
                                           End Sub)}
    End Function

    ' "انواع حکم": a pay decree type (حقوق, at the start of employment, in service).
    Private Shared Function DecreeType(ByVal title As String) As Stage()
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "انواعحکمToolStripMenuItem")),
                Window(Of F_Frm_Ev_Anvae_Hokm)(Sub(f)
                                                   Click(f, "NewToolStripButton")
                                                   Field(Of Control)(f, "t1").Text = title
                                                   Click(f, "ToolStripButton4")
                                                   f.Close()
                                               End Sub)}
    End Function

    ' "معرفی مزایا": earnings, each of its kind (حکمی, محاسباتی, ورودی), saved one after another in
    ' one visit and booked to the wages account picked with F1 from the council's chart (the
    ' effective work time, کارکرد موثر, to the person's own account).
    Private Shared Function Earnings(ByVal ParamArray pairs() As String) As Stage()
        Dim stages As New List(Of Stage)
        stages.Add(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیمزایاوکسواتToolStripMenuItem1")))
        For i As Integer = 0 To pairs.Length - 1 Step 2
            Dim name As String = pairs(i), kind As String = pairs(i + 1)
            stages.Add(Window(Of D_Frm_Av_Marefi_Mazaya1)(Sub(f)
                                                              Tab(f, "TabControl2", "TabItem1")
                                                              Click(f, "NewToolStripButton")
                                                              Field(Of Control)(f, "TextBox2").Text = name
                                                              Field(Of ComboBox)(f, "ComboBox4").SelectedItem = kind
                                                              If name = "کارکرد موثر" Then Field(Of CheckBox)(f, "Ch1").Checked = True Else Press(f, "TextBoxX3", Keys.F1)
                                                          End Sub))
            If name <> "کارکرد موثر" Then
                stages.Add(Window(Of Form_entakhab_hasab_asli_vabaste12)(Sub(picker) Pick(picker, "701001")))
            End If
            stages.Add(Window(Of D_Frm_Av_Marefi_Mazaya1)(Sub(f) Click(f, "SaveToolStripButton")))
        Next
        stages.Add(Window(Of D_Frm_Av_Marefi_Mazaya1)(Sub(f) f.Close()))
        Return stages.ToArray()
    End Function

    ' "سازمانهای مرتبط": an organisation of a kind (بانک, بیمه, دارایی, هیچکدام) under a branch
    ' of its own, the branch booked to the wages account picked with F1, its branch picked with F1.
    Private Shared Function OrganisationWithBranch(ByVal branch As String, ByVal name As String, ByVal kind As String) As Stage()
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "سازمانهایمرتبطToolStripMenuItem1")),
                Window(Of B_Frm_sazeman)(Sub(f)
                                             Tab(f, "TabControl1", "TabItem2")
                                             Click(f, "NewToolStripButton")
                                             Field(Of Control)(f, "TextboxX_fensaroAll2").Text = branch
                                             Field(Of Control)(f, "TextboxX3").Focus()
                                             Invoke(f, "TextboxX_chekadAll3_KeyDown", Field(Of Control)(f, "TextboxX3"), New KeyEventArgs(Keys.F1))
                                         End Sub),
                Window(Of Form_entakhab_hasab_asli_vabaste12)(Sub(picker) Pick(picker, "701001")),
                Window(Of B_Frm_sazeman)(Sub(f)
                                             Click(f, "SaveToolStripButton")
                                             Tab(f, "TabControl1", "TabItem1")
                                             Click(f, "NewToolStripButton")
                                             Field(Of Control)(f, "TextboxX_chekadAll8").Text = name
                                             Field(Of ComboBox)(f, "ComboBox1").SelectedItem = kind
                                             Invoke(f, "Textbox3_KeyDown", Field(Of Control)(f, "TextBox3"), New KeyEventArgs(Keys.F1))
                                         End Sub),
                Window(Of F1_Frm_ShobeA)(Sub(picker)
                                             Dim grid As DataGridView = Field(Of DataGridView)(picker, "DataGridView1")
                                             ClickRow(grid, 2, branch)
                                             Invoke(picker, "DataGridView1_CellDoubleClick", grid, New DataGridViewCellEventArgs(2, grid.CurrentRow.Index))
                                         End Sub),
                Window(Of B_Frm_sazeman)(Sub(f)
                                             Click(f, "SaveToolStripButton")
                                             f.Close()
                                         End Sub)}
    End Function

    ' The company's second council, other: its years, numbered as the council's (p_sal_mali), and its
    ' employment types, named رسمی, with the codes of the council's and of the one it makes next.
    Private Shared Sub SecondCouncil(ByVal other As String)
        Session()
        Query("insert into p_sal_mali(code,name,shoro,payan,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) select code,name,shoro,payan,sabt,flag,'0','0','0','0',@p0 from p_sal_mali where code_dy=@p1", other, Scope)
        Query("insert into p_estekhdam(code_estekhdam,noe_estekhdam,code_a,code_sh,code_b,code_da,code_dy) select code_estekhdam,N'رسمی','0','0','0','0',@p0 from p_estekhdam where code_dy=@p1", other, Scope)
        Query("insert into p_estekhdam(code_estekhdam,noe_estekhdam,code_a,code_sh,code_b,code_da,code_dy) select isnull(max(code_estekhdam),0)+1,N'رسمی','0','0','0','0',@p0 from p_estekhdam where code_dy=@p1", other, Scope)
    End Sub

    ' Double-clicks the row whose first cell holds text in the grid the window shows.
    Private Shared Sub Pick(ByVal f As Form, ByVal text As String)
        Application.RaiseIdle(EventArgs.Empty)
        Dim grids = Descendants(f).OfType(Of DataGridView)().Where(Function(g) g.Visible).ToList()
        For Each grid As DataGridView In grids
            For Each row As DataGridViewRow In grid.Rows
                If Trim(row.Cells(0).Value & "") = text Then
                    grid.CurrentCell = row.Cells(0)
                    GetType(DataGridView).GetMethod("OnCellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {New DataGridViewCellEventArgs(0, row.Index)})
                    Return
                End If
            Next
        Next
        Throw New Exception(f.Name & " shows no row " & text & ": " & String.Join(" | ", grids.Select(Function(g) g.Name & "(" & If(g.DataSource Is Nothing, "null", g.DataSource.GetType().Name & If(TypeOf g.DataSource Is DataView, CStr(CType(g.DataSource, DataView).Count) & "/" & CType(g.DataSource, DataView).Table.Rows.Count & " filter=" & CType(g.DataSource, DataView).RowFilter, "")) & " cols " & g.Columns.Count & " ids " & Miritor.set_data.id_salmali & "/" & Miritor.set_data.code_dy & "/" & Miritor.set_data.code_a & " handle " & g.IsHandleCreated & " bc " & (g.BindingContext IsNot Nothing) & "): " & String.Join(";", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "")))))
    End Sub

    Private Shared Function Descendants(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    ' "معرفی مزایا": an earning with its properties for employment type code from Farvardin of
    ' this year, taxable and insurable (on its خصوصیات tab, after choosing the type on the نوع
    ' استخدام tab), on the first basis its kind offers: base pay (حکمی) fixed; the effective work
    ' time (کارکرد موثر, محاسباتی) by days, through its formula, 30; with condition, the formula's
    ' condition 3 >= 1, built with the window's greater-or-equal button; with retirement, also in the
    ' retirement base and counted for the first month's stipend.
    Private Shared Function EarningFor(ByVal name As String, ByVal kind As String, ByVal type As Func(Of Integer), Optional ByVal condition As Boolean = False, Optional ByVal retirement As Boolean = False) As Stage()
        Dim stages As New List(Of Stage)(Earnings(name, kind))
        stages.RemoveAt(stages.Count - 1)
        ' An earning another employment type has: chosen in the list, then its نوع استخدام tab.
        If Query("select name_mazaya from p_av_moarefi_mazaya where name_mazaya=@p0 and code_dy=@p1", name, Scope).Rows.Count > 0 Then
            stages = New List(Of Stage) From {stages(0), Window(Of D_Frm_Av_Marefi_Mazaya1)(Sub(f)
                                                                                                 ClickRow(Field(Of DataGridView)(f, "DataGridView2"), 0, name)
                                                                                                 Tab(f, "TabControl2", "TabItem3")
                                                                                             End Sub)}
        End If
        stages.Add(Window(Of D_Frm_Av_Marefi_Mazaya1)(Sub(f)
                                                          ClickRow(Field(Of DataGridView)(f, "DataGridView3"), 0, CStr(type()))
                                                          Tab(f, "TabControl2", "TabItem4")
                                                          Field(Of Control)(f, "TextBoxX10").Text = CStr(Year)
                                                          Field(Of ComboBox)(f, "ComboBox6").SelectedIndex = 0
                                                          Field(Of Control)(f, "TextBoxX11").Text = CStr(Year)
                                                          Field(Of ComboBox)(f, "ComboBox7").SelectedIndex = 0
                                                          Field(Of CheckBox)(f, "CheckBoxX12").Checked = True
                                                          Field(Of CheckBox)(f, "CheckBoxX9").Checked = True
                                                          Field(Of CheckBox)(f, "CheckBoxX2").Checked = retirement
                                                          Field(Of CheckBox)(f, "CheckBoxX1").Checked = retirement
                                                          Field(Of ComboBox)(f, "ComboBox8").SelectedIndex = 0
                                                          If kind <> "حکمی" Then Click(f, "ButtonX1")
                                                      End Sub))
        If kind <> "حکمی" Then
            stages.Add(Window(Of D_Frm_Av_mazaya_Mohasebat)(Sub(formula)
                                                                Click(formula, "ButtonX_3")
                                                                Click(formula, "ButtonX_0")
                                                                If condition Then
                                                                    Field(Of RadioButton)(formula, "RadioButton2").Checked = True
                                                                    For Each button As String In {"ButtonX_3", "bozorgtarMosaviB", "ButtonX_1"}
                                                                        Click(formula, button)
                                                                    Next
                                                                End If
                                                                Click(formula, "saveToolStripButton")
                                                                formula.Close()
                                                            End Sub))
        End If
        stages.Add(Window(Of D_Frm_Av_Marefi_Mazaya1)(Sub(f)
                                                          Click(f, "SaveToolStripButton")
                                                          f.Close()
                                                      End Sub))
        Return stages.ToArray()
    End Function

    ' "اطلاعات پرسنل": a person saved with a new code, names and national code.
    Private Shared Function Person(ByVal code As String, ByVal name As String, ByVal family As String) As Stage()
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "اطلاعاتپرسنلToolStripMenuItem")),
                Window(Of C_Frm_Etlate_persnel12)(Sub(f)
                                                      Click(f, "NewToolStripButton")
                                                      Field(Of Control)(f, "TextBox1").Text = code
                                                      Field(Of Control)(f, "TextBox2").Text = name
                                                      Field(Of Control)(f, "TextBox3").Text = family
                                                      Field(Of Control)(f, "TextBox10").Text = "00" & code & "12"
                                                      Field(Of ComboBox)(f, "ComboBox1").SelectedIndex = 0
                                                      Field(Of ComboBox)(f, "ComboBox2").SelectedIndex = 0
                                                      Click(f, "SaveToolStripButton")
                                                      f.Close()
                                                  End Sub)}
    End Function

    ' "حکم کارگزینی": a pay decree of the person (numbered with their code) under decree type
    ' title and employment type code, issued and in force from Farvardin 1 of this year, its base
    ' pay (حقوق پایه) the given amount a month, in the council's tax group 2 (گروه عادی); with
    ' retirement, under the retirement insurance.
    Private Shared Function Decree(ByVal code As String, ByVal title As String, ByVal type As Func(Of Integer), ByVal typeName As String, ByVal basePay As Decimal, Optional ByVal retirement As Boolean = False) As Stage()
        Dim day As String = Year & "/01/01"
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "حکمکارگزینیToolStripMenuItem")),
                Window(Of F_Frm_Ev_Ahkam)(Sub(f)
                                              ClickRow(Field(Of DataGridView)(f, "DataGridView1"), 2, code)
                                              Click(f, "moshakhasat_btn")
                                          End Sub),
                Window(Of F_Frm_Ev_Ahkam_Moshakhasat)(Sub(f)
                                                          For Each pair In {({"tt1", title}), ({"t5", code}), ({"tt2", CStr(type())}), ({"t7", typeName}),
                                                                            ({"tt5", day}), ({"tt6", day}), ({"tt7", day}), ({"tt8", ""}), ({"tsals", "0"})}
                                                              Field(Of Control)(f, pair(0)).Text = pair(1)
                                                          Next
                                                          Click(f, "ToolStripButton4")
                                                      End Sub),
                Window(Of F_Frm_Ev_Ahkam_Hogog)(Sub(f)
                                                    TypeInto(Field(Of DataGridView)(f, "DataGridView1"), "حقوق پایه", 1, CStr(basePay))
                                                    Click(f, "ToolStripButton8")
                                                End Sub),
                Window(Of F_Frm_Ev_Ahkam_Sayer)(Sub(f)
                                                    Field(Of CheckBox)(f, "c1").Checked = True
                                                    Field(Of Control)(f, "t5").Text = "2"
                                                    If retirement Then Field(Of CheckBox)(f, "c4").Checked = True
                                                    Click(f, "ToolStripButton4")
                                                    f.Close()
                                                End Sub),
                Window(Of F_Frm_Ev_Ahkam)(Sub(f) f.Close())}
    End Function

    ' "ورود اطلاعات ماهانه گروهی": the month of this year for employment type code, its staff
    ' not yet calculated listed (محاسبه نشده), loaded and their pay calculated (محاسبه).
    Private Shared Function MonthlyPay(ByVal type As Func(Of Integer), ByVal month As Integer) As Stage()
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "وروداطلاعاتماهانهگروهیToolStripMenuItem")),
                Window(Of F_Frm_Ev_Etelaate_Mahane2)(Sub(f)
                                                         Field(Of Control)(f, "t3").Text = CStr(Year)
                                                         Field(Of ComboBox)(f, "c1").SelectedIndex = month - 1
                                                         Field(Of Control)(f, "t1").Text = CStr(type())
                                                         Field(Of ComboBox)(f, "Combobox_fensaro1").SelectedIndex = 2
                                                         Click(f, "ToolStripButton2")
                                                         Click(f, "ToolStripButton3")
                                                         f.Close()
                                                     End Sub)}
    End Function

    ' A person of the council paid for Farvardin of this year: hired under a decree of 30,000,000 a
    ' month base pay in a new employment type with its base pay and effective work time, their pay
    ' calculated from the monthly input; made once a run, through the payroll's windows.
    Private Class PaidStaff
        Public Code As String
        Public Type As Integer
        Public TypeName As String
        Public Pay As Decimal
        Public Tax As Decimal
    End Class

    Private Shared paidOnce As PaidStaff

    Private Shared Function PaidPerson() As PaidStaff
        If paidOnce Is Nothing Then paidOnce = PaidAt(30000000D)
        Return paidOnce
    End Function

    ' A person paid for Farvardin, as PaidPerson, at the given base pay in an employment type of
    ' their own (early, paid a month before the previous month's voucher); the tax is 10% of what
    ' is above 27,500,000 (the council's normal tax group).
    Private Shared Function PaidAt(ByVal pay As Decimal, Optional ByVal early As Boolean = False) As PaidStaff
        Session()
        Dim p As New PaidStaff With {.Code = CStr(New Random().Next(100000, 999999)), .TypeName = "کارمند " & Guid.NewGuid().ToString("N").Substring(0, 6),
                                     .Pay = pay, .Tax = Math.Max(0D, pay - 27500000D) * 10D / 100D}
        Dim typeCode As Func(Of Integer) = Function() p.Type
        Payroll(EmploymentType(p.TypeName, early),
                Window(Of Frm_Main_payroll)(Sub(m) p.Type = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", p.TypeName)),
                EarningFor("کارکرد موثر", "محاسباتی", typeCode),
                EarningFor("حقوق پایه", "حکمی", typeCode),
                Person(p.Code, "مریم", "کریمی"),
                DecreeType("حکم استخدام"),
                Decree(p.Code, "حکم استخدام", typeCode, p.TypeName, p.Pay),
                MonthlyPay(typeCode, 1))
        Return p
    End Function

    ' "لیست حقوق و فیش ماهانه" (side bar): the month's salary list of the paid person's employment
    ' type, Farvardin of this year, then act on it.
    Private Shared Function SalaryList(ByVal paid As PaidStaff, ByVal act As Action(Of G_Frm_M_gozaresh_Hogog01a)) As Stage()
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "ButtonItem16")),
                Window(Of G_Frm_M_gozaresh_Hogog01a)(Sub(list)
                                                         Field(Of Control)(list, "te1").Text = CStr(paid.Type)
                                                         Field(Of Control)(list, "t1").Text = CStr(Year)
                                                         Field(Of ComboBox)(list, "c1").SelectedIndex = 0
                                                         Click(list, "ButtonX4")
                                                         Application.RaiseIdle(EventArgs.Empty)
                                                         act(list)
                                                     End Sub)}
    End Function

    ' A person's click on the row of a grid whose cell in column holds text: the mouse goes down
    ' on the cell, which becomes current, and the cell and the grid are clicked.
    Private Shared Sub ClickRow(ByVal grid As DataGridView, ByVal column As Integer, ByVal text As String)
        Application.RaiseIdle(EventArgs.Empty)
        Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) Trim(r.Cells(column).Value & "") = text)
        If row Is Nothing Then Throw New Exception(grid.Name & " has no row " & text & ": " & String.Join(";", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(column).Value & "")))
        Dim all As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        GetType(DataGridView).GetMethod("OnCellMouseDown", all).Invoke(grid, {New DataGridViewCellMouseEventArgs(column, row.Index, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
        grid.CurrentCell = row.Cells(column)
        row.Selected = True
        GetType(DataGridView).GetMethod("OnCellClick", all).Invoke(grid, {New DataGridViewCellEventArgs(column, row.Index)})
        GetType(Control).GetMethod("OnClick", all).Invoke(grid, {EventArgs.Empty})
    End Sub

    ' A value typed into the cell in column of the row whose first cell holds name: the cell is
    ' edited and the edit ends, as when a person types and moves on.
    Private Shared Sub TypeInto(ByVal grid As DataGridView, ByVal name As String, ByVal column As Integer, ByVal value As String)
        Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) Trim(r.Cells(0).Value & "") = name)
        If row Is Nothing Then Throw New Exception(grid.Name & " has no row " & name & ": " & String.Join(";", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "")))
        grid.Focus()
        grid.CurrentCell = row.Cells(column)
        grid.BeginEdit(True)
        If grid.EditingControl IsNot Nothing Then grid.EditingControl.Text = value Else row.Cells(column).Value = value
        grid.EndEdit()
    End Sub

    ' A tab of a window's tab control clicked.
    Private Shared Sub Tab(ByVal f As Form, ByVal control As String, ByVal item As String)
        Dim tabs As Object = Field(Of Object)(f, control)
        tabs.GetType().GetProperty("SelectedTab").SetValue(tabs, Field(Of Object)(f, item))
    End Sub

    ' A key pressed in a box of a window: its KeyDown handler runs as for the key.
    Private Shared Sub Press(ByVal f As Form, ByVal box As String, ByVal key As Keys)
        Dim c As Control = Field(Of Control)(f, box)
        c.Focus()
        Invoke(f, box & "_KeyDown", c, New KeyEventArgs(key))
    End Sub

    ' A key pressed in a box as Windows delivers it: down, which the window sees first where its
    ' KeyPreview is on and the box only unless the window handled it, then up.
    Private Shared Sub KeyIn(ByVal f As Form, ByVal box As String, ByVal key As Keys)
        Dim c As Control = Field(Of Control)(f, box)
        c.Focus()
        Dim process As MethodInfo = GetType(Control).GetMethod("ProcessKeyMessage", BindingFlags.Instance Or BindingFlags.NonPublic)
        For Each msg As Integer In {&H100, &H101}
            process.Invoke(c, {Message.Create(c.Handle, msg, New IntPtr(CInt(key)), IntPtr.Zero)})
        Next
    End Sub

    ' The council's code of an employment type or other record, by its name.
    Private Shared Function CodeOf(ByVal sql As String, ByVal name As String) As Integer
        Return CInt(Query(sql & " and code_dy=@p1", name, Scope).Rows(0)(0))
    End Function
End Class
