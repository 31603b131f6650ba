Imports Miritor

' The jobs that went through windows the payroll only named: copying a column of the monthly input
' from an earlier month, and the F1 pickers, which hand the chosen row to the window that asked.
Partial Public Class PayrollTests
    ' "ورود اطلاعات ماهانه گروهی", "کپی از ماه های قبل": the normal work days typed for a person in
    ' Farvardin are copied into Ordibehesht from the grid's context menu (the copy window proposes
    ' the month before), for a person hired under a decree of a new employment type.
    <Fact>
    Public Sub MonthlyInputIsCopiedFromThePreviousMonth()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Dim typeName As String = "پیمانی " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim title As String = "حکم " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim type As Integer
        Dim typeCode As Func(Of Integer) = Function() type
        Dim proposed As String = ""
        ' The decree's number and pay earning are its own (both are unique in the council).
        Dim basePay As String = "پایه " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim decreeStages As Stage() = Decree(code, title, typeCode, typeName, 0D)
        decreeStages(2) = Window(Of F_Frm_Ev_Ahkam_Moshakhasat)(Sub(f)
                                                                  For Each pair In {({"tt1", title}), ({"t5", code}), ({"tt2", CStr(type)}), ({"t7", typeName}), ({"tt5", Year & "/01/01"}),
                                                                                    ({"tt6", Year & "/01/01"}), ({"tt7", Year & "/01/01"}), ({"tt8", ""}), ({"tsals", "0"})}
                                                                      Field(Of Control)(f, pair(0)).Text = pair(1)
                                                                  Next
                                                                  Click(f, "ToolStripButton4")
                                                              End Sub)
        decreeStages(3) = Window(Of F_Frm_Ev_Ahkam_Hogog)(Sub(f)
                                                            TypeInto(Field(Of DataGridView)(f, "DataGridView1"), basePay, 1, "20000000")
                                                            Click(f, "ToolStripButton8")
                                                        End Sub)
        Payroll(EmploymentType(typeName),
                Window(Of Frm_Main_payroll)(Sub(m) type = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", typeName)),
                EarningFor(basePay, "حکمی", typeCode),
                Person(code, "علی", "رضایی"),
                DecreeType(title),
                decreeStages,
                MonthlyInput(typeCode, 1, code, Sub(f, grid, row)
                                                 TypeInto(grid, row, "k8", "17")
                                                 f.Close()
                                             End Sub),
                MonthlyInput(typeCode, 2, code, Sub(f, grid, row)
                                                 grid.CurrentCell = row.Cells("k8")
                                                 Click(f, "کپیازماههایقبلToolStripMenuItem")
                                             End Sub),
                Window(Of F_Frm_Ev_Etelaate_MahaneCopy1)(Sub(copy)
                                                             proposed = Field(Of Control)(copy, "t3").Text & "/" & (Field(Of ComboBox)(copy, "c1").SelectedIndex + 1)
                                                             Click(copy, "ButtonX3")
                                                         End Sub),
                Window(Of F_Frm_Ev_Etelaate_Mahane2)(Sub(f) f.Close()))
        Assert.Equal(Year & "/1", proposed)
        Dim days = Function(month As Integer) Query("select magdar from p_Ev_Etelaate_Mahane where code_p=@p0 and code_dy=@p1 and sal_jari=@p2 and mah_jari=@p3 and name=N'کارکرد عادی _ روز'", code, Scope, Year, month)
        Assert.Equal(17D, CDec(days(1).Rows.Cast(Of DataRow).Single()("magdar")))
        Assert.Equal(17D, CDec(days(2).Rows.Cast(Of DataRow).Single()("magdar")))
    End Sub

    ' "ورود اطلاعات ماهانه گروهی": with the council's normal work item (کارکرد عادی, "معرفی کارکرد")
    ' given properties for a new employment type, the normal work days typed in Farvardin for a
    ' person hired under a decree of that type are saved with the item's hidden code.
    <Fact>
    Public Sub NormalWorkDaysAreSavedWithTheWorkItemsCode()
        Session()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Dim typeName As String = "پیمانی " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim title As String = "حکم " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim type As Integer
        Dim typeCode As Func(Of Integer) = Function() type
        Dim basePay As String = "پایه " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim decreeStages As Stage() = Decree(code, title, typeCode, typeName, 0D)
        decreeStages(3) = Window(Of F_Frm_Ev_Ahkam_Hogog)(Sub(f)
                                                            TypeInto(Field(Of DataGridView)(f, "DataGridView1"), basePay, 1, "20000000")
                                                            Click(f, "ToolStripButton8")
                                                        End Sub)
        Payroll(EmploymentType(typeName),
                Window(Of Frm_Main_payroll)(Sub(m) type = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", typeName)),
                EarningFor(basePay, "حکمی", typeCode),
                WorkItem("کارکرد عادی", typeCode),
                Person(code, "علی", "رضایی"),
                DecreeType(title),
                decreeStages,
                MonthlyInput(typeCode, 1, code, Sub(f, grid, row)
                                                 TypeInto(grid, row, "k8", "25")
                                                 f.Close()
                                             End Sub))
        Dim item As DataTable = Query("select code_makhfi from p_av_karkard_khososiat where name_karkard=N'کارکرد عادی' and code_estekhdam=@p0 and code_dy=@p1", type, Scope)
        Dim saved As DataTable = Query("select magdar,code_makhfi from p_Ev_Etelaate_Mahane where code_p=@p0 and code_dy=@p1 and sal_jari=@p2 and mah_jari=1 and name=N'کارکرد عادی _ روز'", code, Scope, Year)
        Assert.True(item.Rows.Count = 1 AndAlso saved.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal(25D, CDec(saved.Rows(0)("magdar")))
        Assert.Equal(CInt(item.Rows(0)("code_makhfi")), CInt(Val(saved.Rows(0)("code_makhfi") & "")))
    End Sub

    ' "لیست حقوق شخص" (side bar), F1 on its item: the picker lists the earnings of the person's pay
    ' in the year, and the one chosen is the report's item.
    <Fact>
    Public Sub PickedPayItemIsTheSalaryReportsItem()
        Dim paid As PaidStaff = PaidPerson()
        Dim listed As New List(Of String)
        Dim item As String = ""
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "ButtonItem17")),
                Window(Of G_Frm_M_gozaresh_Hogog2)(Sub(f)
                                                       Field(Of Control)(f, "t2").Text = paid.Code
                                                       Field(Of Control)(f, "t1").Text = CStr(Year)
                                                       Field(Of ComboBox)(f, "c2").SelectedIndex = 1
                                                       Press(f, "t4", Keys.F1)
                                                   End Sub),
                Window(Of F1_Frm_List_item)(Sub(picker)
                                                Application.RaiseIdle(EventArgs.Empty)
                                                listed.AddRange(Field(Of DataGridView)(picker, "DataGridView1").Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(r.Cells(0).Value & "")))
                                                Pick(picker, "حقوق پایه")
                                            End Sub),
                Window(Of G_Frm_M_gozaresh_Hogog2)(Sub(f)
                                                       item = Field(Of Control)(f, "t4").Text
                                                       f.Close()
                                                   End Sub))
        Assert.Equal("حقوق پایه", item)
        Assert.Equal({"حقوق پایه"}, listed.ToArray())
    End Sub

    ' "ورود اطلاعات ماهانه گروهی": the month of this year for an employment type, its staff listed;
    ' act gets the window, its grid and the person's row.
    Private Shared Function MonthlyInput(ByVal type As Func(Of Integer), ByVal month As Integer, ByVal code As String, ByVal act As Action(Of F_Frm_Ev_Etelaate_Mahane2, DataGridView, DataGridViewRow)) As Stage()
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "وروداطلاعاتماهانهگروهیToolStripMenuItem")),
                Window(Of F_Frm_Ev_Etelaate_Mahane2)(Sub(f)
                                                         Field(Of Control)(f, "t3").Text = CStr(Year)
                                                         Field(Of ComboBox)(f, "c1").SelectedIndex = month - 1
                                                         Field(Of Control)(f, "t1").Text = CStr(type())
                                                         Field(Of ComboBox)(f, "Combobox_fensaro1").SelectedIndex = 2
                                                         Click(f, "ToolStripButton2")
                                                         Application.RaiseIdle(EventArgs.Empty)
                                                         Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
                                                         Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) Trim(r.Cells(9).Value & "") = code)
                                                         If row Is Nothing Then Throw New Exception("month " & month & " lists no " & code & ": " & String.Join(";", grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "")))
                                                         act(f, grid, row)
                                                     End Sub)}
    End Function

    ' A value typed into a row's cell of the named column, the edit ended as when a person moves on.
    Private Shared Sub TypeInto(ByVal grid As DataGridView, ByVal row As DataGridViewRow, ByVal column As String, ByVal value As String)
        grid.Focus()
        grid.CurrentCell = row.Cells(column)
        grid.BeginEdit(True)
        If grid.EditingControl IsNot Nothing Then grid.EditingControl.Text = value Else grid.CurrentCell.Value = value
        grid.EndEdit()
    End Sub
End Class
