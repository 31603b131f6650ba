Imports Miritor

Partial Public Class PayrollTests
    ' "معرفی کارکرد": a work-time item with its properties for employment type code, by days, from
    ' Farvardin of this year.
    Private Shared Function WorkItem(ByVal name As String, ByVal type As Func(Of Integer)) As Stage()
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیکارکردToolStripMenuItem")),
                Window(Of D_Frm_Av_Marefi_karkard)(Sub(f)
                                                       Click(f, "NewToolStripButton")
                                                       Field(Of Control)(f, "TextBox2").Text = name
                                                       Click(f, "SaveToolStripButton")
                                                       ClickRow(Field(Of DataGridView)(f, "DataGridView3"), 0, CStr(type()))
                                                       Tab(f, "TabControl2", "TabItem4")
                                                       Field(Of Control)(f, "TextBoxX10").Text = CStr(Year)
                                                       Field(Of ComboBox)(f, "ComboBox6").SelectedIndex = 0
                                                       Field(Of Control)(f, "TextBoxX11").Text = CStr(Year)
                                                       Field(Of ComboBox)(f, "ComboBox7").SelectedIndex = 0
                                                       Field(Of ComboBox)(f, "ComboBox8").SelectedIndex = 0
                                                       Click(f, "SaveToolStripButton")
                                                       f.Close()
                                                   End Sub)}
    End Function

    ' "معرفی مرخصی", its window open: a leave type of kind (its index: 0 استحقاقی, 2 بدون حقوق),
    ' monthly, on the work-time item picked with F1, then its properties in force from Farvardin of
    ' this year, a ceiling of two days.
    Private Shared Function LeaveType(ByVal item As String, ByVal kind As Integer) As Stage()
        Return {Window(Of D_Frm_Av_Morakhasi)(Sub(f)
                                                  Tab(f, "TabControl2", "TabItem1")
                                                  Click(f, "newToolStripButton")
                                                  Press(f, "TextBoxX1", Keys.F1)
                                              End Sub),
                Window(Of F1_Frm_Av_karkard)(Sub(picker) Pick(picker, item)),
                Window(Of D_Frm_Av_Morakhasi)(Sub(f)
                                                  Field(Of ComboBox)(f, "ComboBox2").SelectedIndex = kind
                                                  Field(Of ComboBox)(f, "megyas").SelectedIndex = 0
                                                  Click(f, "saveToolStripButton")
                                                  Field(Of Control)(f, "sale_ejra").Text = CStr(Year)
                                                  Field(Of ComboBox)(f, "mahe_ejra").SelectedIndex = 0
                                                  Field(Of Control)(f, "sagfe_m_rooz").Text = "2"
                                              End Sub)}
    End Function

    ' "مجوز مرخصی": the leave picker (F1 on the leave box, after the code of a person under a decree
    ' of a new employment type) lists the leave types of that type whose properties are in force this month, each with the
    ' mabna of its work-time item (روز), and picks one. The unpaid leave a paid one falls back on is
    ' picked in "معرفی مرخصی" from the unpaid leave types of that mabna, and "اول دوره مرخصی" saves
    ' a person's opening balance of the picked leave and lists it again with its mabna. The
    ' company's second council holds an opening balance of that leave for a person of the same code
    ' in its year of the same code: the picker still offers the leave, and re-picking the saved
    ' row's leave switches the row of the council in session alone.
    <Fact>
    Public Sub LeavePermitPicksALeaveTypeInForce()
        Dim suffix As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim staff As String = CStr(New Random().Next(100000, 999999)), typeName As String = "کارگر " & suffix, type As Integer
        Dim unpaid As String = "بی حقوق " & suffix, earned As String = "استحقاقی " & suffix
        Dim ours As String() = {earned, unpaid}
        Dim fallbacks As String() = Nothing, offered As String() = Nothing
        Dim picked As String = Nothing, opening As String() = Nothing, stored As String() = Nothing
        Dim other As String = "9902", code As Func(Of String, String) = Function(n) CStr(Query("select code_morakhasi from p_av_moarefi_morakhasi where name_karkard=@p0", n).Rows(0)(0))
        Dim typeCode As Func(Of Integer) = Function() type
        SecondCouncil(other)
        Try
            Payroll(EmploymentType(typeName),
                    Window(Of Frm_Main_payroll)(Sub(m) type = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", typeName)),
                    EarningFor("حقوق پایه", "حکمی", typeCode),
                    Person(staff, "علی", "رضایی"),
                    DecreeType("حکم استخدام"),
                    Decree(staff, "حکم استخدام", typeCode, typeName, 30000000D),
                    WorkItem(unpaid, typeCode), WorkItem(earned, typeCode),
                    Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیمرخصیToolStripMenuItem")),
                    LeaveType(unpaid, 2),
                    Window(Of D_Frm_Av_Morakhasi)(Sub(f) Click(f, "saveToolStripButton")),
                    LeaveType(earned, 0),
                    Window(Of D_Frm_Av_Morakhasi)(Sub(f)
                                                      Field(Of RadioButton)(f, "morakhasi_beduneHogug").Checked = True
                                                      Press(f, "f1_beduneHogug", Keys.F1)
                                                  End Sub),
                    Window(Of F1_Frm_morakhasiha)(Sub(picker)
                                                      fallbacks = Listed(picker).Where(Function(r) ours.Contains(r(0))).Select(Function(r) r(0)).ToArray()
                                                      Pick(picker, unpaid)
                                                  End Sub),
                    Window(Of D_Frm_Av_Morakhasi)(Sub(f)
                                                      Click(f, "saveToolStripButton")
                                                      f.Close()
                                                  End Sub),
                    Window(Of Frm_Main_payroll)(Sub(main) Click(main, "مجوزمرخصیToolStripMenuItem")),
                    Window(Of D_Frm_Av_Morakhasi_Mojavez)(Sub(f)
                                                              Field(Of Control)(f, "TextBox6").Text = staff
                                                              Press(f, "TextBoxX5", Keys.F1)
                                                          End Sub),
                    Window(Of F1_Frm_morakhasiha)(Sub(picker)
                                                      offered = Listed(picker).Where(Function(r) ours.Contains(r(0))).Select(Function(r) r(0) & ":" & r(2)).OrderBy(Function(s) s).ToArray()
                                                      Pick(picker, earned)
                                                  End Sub),
                    Window(Of D_Frm_Av_Morakhasi_Mojavez)(Sub(f)
                                                              picked = Trim(Field(Of Control)(f, "TextBoxX5").Text)
                                                              f.Close()
                                                          End Sub),
                    Window(Of Frm_Main_payroll)(Sub(main)
                                                    Query("insert into p_av_morakhasie_avale_dore(code_p,code_morakhasi,rooz,saat,dagige,salmali,code_estekhdam,code_a,code_sh,code_b,code_da,code_dy) values(@p0,@p1,'7','0','0',@p2,@p3,'0','0','0','0',@p4)", staff, code(earned), Miritor.set_data.id_salmali, CStr(type), other)
                                                    Click(main, "اولدورهمرخصیToolStripMenuItem")
                                                End Sub),
                    Window(Of D_Frm_Av_Morakhasi_AvalDore)(Sub(f)
                                                               Field(Of Control)(f, "code_estekhdam").Text = CStr(type)
                                                               Press(f, "code_estekhdam", Keys.Enter)
                                                               Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
                                                               grid.CurrentCell = grid.Rows(grid.NewRowIndex).Cells(0)
                                                               grid.BeginEdit(True)
                                                               grid.EditingControl.Text = staff
                                                               grid.EndEdit()
                                                               grid.CurrentCell = grid.Rows(0).Cells(2)
                                                               Press(f, "DataGridView1", Keys.F1)
                                                           End Sub),
                    Window(Of F1_Frm_morakhasiha)(Sub(picker) Pick(picker, earned)),
                    Window(Of D_Frm_Av_Morakhasi_AvalDore)(Sub(f)
                                                               Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
                                                               TypeInto(grid, staff, 3, "5")
                                                               Click(f, "SaveButton")
                                                               Press(f, "code_estekhdam", Keys.Enter)
                                                               opening = Listed(f).Where(Function(r) r(0) = staff).Select(Function(r) r(2) & ":" & r(3) & ":" & r(7)).ToArray()
                                                               grid.CurrentCell = grid.Rows(0).Cells(2)
                                                               Press(f, "DataGridView1", Keys.F1)
                                                           End Sub),
                    Window(Of F1_Frm_morakhasiha)(Sub(picker) Pick(picker, unpaid)),
                    Window(Of D_Frm_Av_Morakhasi_AvalDore)(Sub(f)
                                                               stored = Query("select code_dy, code_morakhasi from p_av_morakhasie_avale_dore where code_p=@p0 and code_estekhdam=@p1", staff, CStr(type)).Rows.Cast(Of DataRow).Select(Function(r) Trim(r(0).ToString()) & ":" & r(1).ToString()).OrderBy(Function(t) t).ToArray()
                                                               f.Close()
                                                           End Sub))
        Finally
            For Each table As String In {"p_sal_mali", "p_estekhdam", "p_av_morakhasie_avale_dore"}
                Query("delete from " & table & " where code_dy=@p0", other)
            Next
        End Try
        Assert.Equal({unpaid}, fallbacks)
        Assert.Equal({earned & ":روز", unpaid & ":روز"}.OrderBy(Function(s) s).ToArray(), offered)
        Assert.Equal(earned, picked)
        ' "اول دوره مرخصی": the opening balance saved and listed again keeps the leave's mabna.
        Assert.Equal({earned & ":5:روز"}, opening)
        ' Re-picked, the row of the council in session takes the new leave; the other council's keeps its own.
        Assert.Equal({Scope & ":" & code(unpaid), other & ":" & code(earned)}, stored)
    End Sub

    ' The trimmed cells of each row of a picker's grid.
    Private Shared Function Listed(ByVal picker As Form) As IEnumerable(Of String())
        Application.RaiseIdle(EventArgs.Empty)
        Return Field(Of DataGridView)(picker, "DataGridView1").Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Trim(c.Value & "")).ToArray()).ToList()
    End Function
End Class
