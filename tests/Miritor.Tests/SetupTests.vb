Imports System.Reflection
Imports Miritor

' The council's setup jobs: the fiscal year's licence check, posts, work-time items,
' employer commitments, the severance reserve's account and the staff's attachments.
Partial Public Class PayrollTests
    ' "مدیریت سال مالی": a new year of the council is refused while the company holds no council
    ' licence (sharcat), with the licence's message; no year is made. (1391: the years after 1395
    ' first read the coding workbook, which Mono cannot open.)
    <Fact>
    Public Sub CouncilYearIsRefusedWithoutTheCouncilLicence()
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "ایجادسالمالیToolStripMenuItem")),
                Window(Of A_Frm_sal_mali)(Sub(f)
                                              Click(f, "NewToolStripButton")
                                              Field(Of Control)(f, "TextBoxX2").Text = "سال 1391"
                                              Field(Of Control)(f, "TextBoxX3").Text = "1391/01/01"
                                              Field(Of Control)(f, "TextBoxX4").Text = "1391/12/29"
                                              Click(f, "SaveToolStripButton")
                                              f.Close()
                                          End Sub))
        Assert.Contains(Shown, Function(m) m.Contains("تعداد دهیاری ها بیشتر از حد مجاز"))
        Assert.Equal(0, Query("select code from p_sal_mali where shoro='1391/01/01' and code_dy=@p0", Scope).Rows.Count)
    End Sub

    ' "پست های سازمانی": a post of a unit made in "واحدهای سازمانی", the unit picked with F1,
    ' saved with its code and listed in the posts grid with its unit.
    <Fact>
    Public Sub PostIsSavedWithItsUnitAndCode()
        Dim unit As String = "واحد " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim post As String = "پست " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim gridUnit As String = Nothing
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "واحدهایسازمانیToolStripMenuItem")),
                Window(Of B_Frm_Vahede_sazemani)(Sub(f)
                                                     Click(f, "NewRootToolStripButton")
                                                     Field(Of Control)(f, "TextBox2").Text = unit
                                                     Click(f, "SaveToolStripButton")
                                                     f.Close()
                                                 End Sub),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "پستهایسازمانیToolStripMenuItem")),
                Window(Of B_Frm_Poste_sazemani)(Sub(f)
                                                    Click(f, "NewRootToolStripButton")
                                                    Field(Of Control)(f, "TextBox2").Text = post
                                                    Press(f, "TextBox6", Keys.F1)
                                                End Sub),
                Window(Of F1_Frm_vahed_sazemani)(Sub(picker)
                                                     Field(Of Control)(picker, "TextBox3").Text = unit
                                                     Dim tree As TreeView = Field(Of TreeView)(picker, "TreeView1")
                                                     Invoke(picker, "TreeView1_KeyDown", tree, New KeyEventArgs(Keys.Enter))
                                                 End Sub),
                Window(Of B_Frm_Poste_sazemani)(Sub(f)
                                                    Field(Of Control)(f, "Tcode").Text = "P-17"
                                                    Click(f, "saveToolStripButton")
                                                    Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
                                                    Application.RaiseIdle(EventArgs.Empty)
                                                    gridUnit = String.Join(";", grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Trim(r.Cells(1).Value & "") = post).Select(Function(r) Trim(r.Cells(2).Value & "")))
                                                    f.Close()
                                                End Sub))
        Dim rows As DataTable = Query("select p.code,v.nod_name from p_poste_sazemani p join p_vahed_sazemani v on v.id=p.id_vahed and v.code_dy=p.code_dy where p.name_post=@p0 and p.code_dy=@p1", post, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal(unit, gridUnit)
        Assert.Equal("P-17", rows.Rows(0)("code").ToString().Trim())
        Assert.Equal(unit, rows.Rows(0)("nod_name").ToString().Trim())
    End Sub

    ' "واحدهای سازمانی": a unit moved under a unit made after it (its sub-unit's parent id is then
    ' smaller than its own parent id) is shown under that unit with its sub-unit, and in
    ' "پست های سازمانی" a post of the sub-unit, picked with F1, is saved with it.
    <Fact>
    Public Sub UnitMovedUnderANewerUnitIsShownAndPicked()
        Dim tag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim post As String = "پست " & tag
        SignIn()
        Dim lastId As Integer = CInt(Query("select isnull(max(id),0) from p_vahed_sazemani where code_dy=@p0", Scope).Rows(0)(0))
        Dim units As String(,) = {{CStr(lastId + 1), "اداره " & tag, "-1", "0"}, {CStr(lastId + 2), "قدیمی " & tag, CStr(lastId + 3), "2"},
                                  {CStr(lastId + 3), "جدید " & tag, CStr(lastId + 1), "1"}, {CStr(lastId + 4), "زیرواحد " & tag, CStr(lastId + 2), "3"}}
        For i As Integer = 0 To 3
            Query("insert into p_vahed_sazemani(id,nod_name,ParentId,sath,code_a,code_sh,code_b,code_da,code_dy,flag,Sabt) values(@p0,@p1,@p2,@p3,'0','0','0','0',@p4,0,1)", units(i, 0), units(i, 1), units(i, 2), units(i, 3), Scope)
        Next
        Dim placed As String = Nothing
        Try
            Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "واحدهایسازمانیToolStripMenuItem")),
                    Window(Of B_Frm_Vahede_sazemani)(Sub(f)
                                                         Dim node As TreeNode = Field(Of TreeView)(f, "TreeView1").Nodes.Find(CStr(lastId + 4), True).Single()
                                                         placed = node.Parent.Name & "/" & node.Parent.Parent.Name
                                                         f.Close()
                                                     End Sub),
                    Window(Of Frm_Main_payroll)(Sub(main) Click(main, "پستهایسازمانیToolStripMenuItem")),
                    Window(Of B_Frm_Poste_sazemani)(Sub(f)
                                                        Click(f, "NewRootToolStripButton")
                                                        Field(Of Control)(f, "TextBox2").Text = post
                                                        Press(f, "TextBox6", Keys.F1)
                                                    End Sub),
                    Window(Of F1_Frm_vahed_sazemani)(Sub(picker)
                                                         Field(Of Control)(picker, "TextBox3").Text = units(3, 1)
                                                         Dim tree As TreeView = Field(Of TreeView)(picker, "TreeView1")
                                                         Invoke(picker, "TreeView1_KeyDown", tree, New KeyEventArgs(Keys.Enter))
                                                     End Sub),
                    Window(Of B_Frm_Poste_sazemani)(Sub(f)
                                                        Field(Of Control)(f, "Tcode").Text = "P-" & tag
                                                        Click(f, "saveToolStripButton")
                                                        f.Close()
                                                    End Sub))
            Assert.Equal(CStr(lastId + 2) & "/" & CStr(lastId + 3), placed)
            Dim rows As DataTable = Query("select id_vahed from p_poste_sazemani where name_post=@p0 and code_dy=@p1", post, Scope)
            Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
            Assert.Equal(lastId + 4, CInt(rows.Rows(0)(0)))
        Finally
            Query("delete from p_poste_sazemani where name_post=@p0 and code_dy=@p1", post, Scope)
            Query("delete from p_vahed_sazemani where id>@p0 and id<=@p1 and code_dy=@p2", CStr(lastId), CStr(lastId + 4), Scope)
        End Try
    End Sub

    ' "معرفی کارکرد": a work-time item is written for every council the company registered, and
    ' the session stays in the council chosen in the picker.
    <Fact>
    Public Sub WorkTimeItemIsSavedForEveryCouncilAndTheCouncilStays()
        Dim other As String = "t-miritor2"
        Dim name As String = "اضافه کار " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim council As String = ""
        Dim councils As String() = Nothing
        Query("insert into dehyari(code_a,code_sh,code_b,code_da,code_dy,name_dy,sabt) values('0','0','0','0',@p0,N'دهیاری دوم',1)", other)
        Try
            ' Every registered council of the company, the test's second one among them.
            councils = Query("select code_dy from dehyari where sabt='1'").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim()).OrderBy(Function(c) c).ToArray()
            Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیکارکردToolStripMenuItem")),
                    Window(Of D_Frm_Av_Marefi_karkard)(Sub(f)
                                                           Click(f, "NewToolStripButton")
                                                           Field(Of Control)(f, "TextBox2").Text = name
                                                           Click(f, "SaveToolStripButton")
                                                           council = Miritor.set_data.code_dy
                                                           f.Close()
                                                       End Sub))
        Finally
            Query("delete from dehyari where code_dy=@p0", other)
        End Try
        Assert.Equal(Scope, council)
        Dim rows As DataTable = Query("select code_dy from p_av_karkard where name_karkard=@p0 order by code_dy", name)
        Assert.Contains(other, councils)
        Assert.Equal(councils, rows.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim()).OrderBy(Function(c) c).ToArray())
    End Sub

    ' "معرفی تعهدات کارفرما": a commitment booked to the wages account (F1) and to an organisation
    ' (F1), which "سازمانهای مرتبط" made under a branch of its own, is saved for the council.
    <Fact>
    Public Sub EmployerCommitmentIsSavedWithItsAccountAndOrganisation()
        Dim branch As String = "شعبه " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim organisation As String = "سازمان " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim name As String = "بیمه سهم کارفرما " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Payroll(OrganisationWithBranch(branch, organisation, "هیچکدام"),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیتعهداتکارفرماToolStripMenuItem")),
                Window(Of D_Frm_Av_marefi_Taahodat_karfarma11)(Sub(f)
                                                                   Tab(f, "TabControl2", "TabItem1")
                                                                   Click(f, "NewToolStripButton")
                                                                   Field(Of Control)(f, "TextBox2").Text = name
                                                                   Field(Of ComboBox)(f, "ComboBox6").SelectedIndex = 0
                                                                   Press(f, "TextBoxX3", Keys.F1)
                                                               End Sub),
                Window(Of Form_entakhab_hasab_asli_vabaste12)(Sub(picker) Pick(picker, "701001")),
                Window(Of D_Frm_Av_marefi_Taahodat_karfarma11)(Sub(f) Press(f, "TextBoxX9", Keys.F1)),
                Window(Of F1_Frm_Sazeman)(Sub(picker) Pick(picker, branch)),
                Window(Of D_Frm_Av_marefi_Taahodat_karfarma11)(Sub(f)
                                                                   Click(f, "SaveToolStripButton")
                                                                   f.Close()
                                                               End Sub))
        Dim rows As DataTable = Query("select t.noe_taahodat,t.code_g,t.code_k,t.code_m,s.name_sazeman from p_av_moarefi_taahodat t join p_sazeman s on s.code_sazeman=t.code_sazeman and s.code_dy=t.code_dy where t.name_taahodat=@p0 and t.code_dy=@p1", name, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal("حکمی", rows.Rows(0)("noe_taahodat").ToString().Trim())
        Assert.Equal({7, 1, 1}, {1, 2, 3}.Select(Function(i) CInt(rows.Rows(0)(i))).ToArray())
        Assert.Equal(organisation, rows.Rows(0)("name_sazeman").ToString().Trim())
    End Sub

    ' "معرفی تعهدات کارفرما": a commitment is saved for every council the company registered, and
    ' renamed with Edit and Save it is renamed in every one of them.
    <Fact>
    Public Sub EmployerCommitmentIsRenamedInEveryCouncil()
        Dim other As String = "9904"
        Dim branch As String = "شعبه " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim organisation As String = "سازمان " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim name As String = "بیمه سهم کارفرما " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim renamed As String = name & " اصلاح"
        Dim saved As String() = Nothing
        Dim councils As String() = Nothing
        Session()
        Query("insert into dehyari(code_a,code_sh,code_b,code_da,code_dy,name_dy,sabt) values('0','0','0','0',@p0,N'دهیاری چهارم',1)", other)
        Try
            ' Every registered council of the company, the test's second one among them.
            councils = Query("select code_dy from dehyari where sabt='1'").Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim()).OrderBy(Function(c) c).ToArray()
            Payroll(OrganisationWithBranch(branch, organisation, "هیچکدام"),
                    Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیتعهداتکارفرماToolStripMenuItem")),
                    Window(Of D_Frm_Av_marefi_Taahodat_karfarma11)(Sub(f)
                                                                       Tab(f, "TabControl2", "TabItem1")
                                                                       Click(f, "NewToolStripButton")
                                                                       Field(Of Control)(f, "TextBox2").Text = name
                                                                       Field(Of ComboBox)(f, "ComboBox6").SelectedIndex = 0
                                                                       Press(f, "TextBoxX3", Keys.F1)
                                                                   End Sub),
                    Window(Of Form_entakhab_hasab_asli_vabaste12)(Sub(picker) Pick(picker, "701001")),
                    Window(Of D_Frm_Av_marefi_Taahodat_karfarma11)(Sub(f) Press(f, "TextBoxX9", Keys.F1)),
                    Window(Of F1_Frm_Sazeman)(Sub(picker) Pick(picker, branch)),
                    Window(Of D_Frm_Av_marefi_Taahodat_karfarma11)(Sub(f)
                                                                       Click(f, "SaveToolStripButton")
                                                                       saved = Query("select code_dy from p_av_moarefi_taahodat where name_taahodat=@p0 order by code_dy", name).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim()).ToArray()
                                                                       Tab(f, "TabControl2", "TabItem1")
                                                                       ClickRow(Field(Of DataGridView)(f, "DataGridView2"), 0, name)
                                                                       Click(f, "editToolStripButton")
                                                                       Field(Of Control)(f, "TextBox2").Text = renamed
                                                                       Click(f, "SaveToolStripButton")
                                                                       f.Close()
                                                                   End Sub))
        Finally
            Query("delete from dehyari where code_dy=@p0", other)
        End Try
        Assert.Contains(other, councils)
        Assert.Equal(councils, saved)
        Assert.Equal(councils, Query("select code_dy from p_av_moarefi_taahodat where name_taahodat=@p0 order by code_dy", renamed).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim()).ToArray())
    End Sub

    ' "معرفی ذخیره سنوات": the severance reserve's account picked with F1 from the council's chart
    ' is saved with the account's codes; the window's list shows the item with its account, and
    ' the item chosen there is renamed with Edit and Save, its account kept. A second council of
    ' the company, whose year has the same code and whose chart names the account otherwise, and
    ' whose employment types have the same codes, changes nothing: the item is listed once and
    ' each type of the council once, with the account of the council in session.
    <Fact>
    Public Sub SeveranceReserveIsSavedWithThePickedAccount()
        Dim other As String = "9902"
        Dim name As String = "سنوات " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim renamed As String = name & " اصلاح"
        Dim listed As String() = Nothing
        Dim types As String() = Nothing
        SecondCouncil(other)
        Query("insert into moein_hasab(salmali,code_g,code_k,code_m,name_m,code_h,code_a,code_sh,code_b,code_da,code_dy) select salmali,7,1,1,N'دستمزد کارکنان','7101','0','0','0','0',@p0 from moein_hasab where code_h='701001' and code_dy=@p1", other, Scope)
        Try
            Payroll(EmploymentType("قراردادی " & Guid.NewGuid().ToString("N").Substring(0, 6)),
                    Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیذخیرهسنواتToolStripMenuItem")),
                    Window(Of D_Frm_Av_Sanavat)(Sub(f)
                                                    Click(f, "NewToolStripButton")
                                                    Field(Of Control)(f, "TextBox2").Text = name
                                                    Field(Of ComboBox)(f, "ComboBox4").SelectedIndex = 0
                                                    Press(f, "TextBoxX3", Keys.F1)
                                                End Sub),
                    Window(Of Form_entakhab_hasab_asli)(Sub(picker) Pick(picker, "701001")),
                    Window(Of D_Frm_Av_Sanavat)(Sub(f)
                                                    ' Saved, the window shows the item's employment types.
                                                    Click(f, "SaveToolStripButton")
                                                    Application.RaiseIdle(EventArgs.Empty)
                                                    types = Field(Of DataGridView)(f, "DataGridView3").Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(r.Cells(0).Value & "") & " " & Trim(r.Cells(2).Value & "")).OrderBy(Function(t) t).ToArray()
                                                    Tab(f, "TabControl2", "TabItem1")
                                                    Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView2")
                                                    ClickRow(grid, 0, name)
                                                    listed = grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Trim(r.Cells(0).Value & "") = name).Select(Function(r) Trim(r.Cells(2).Value & "")).ToArray()
                                                    Click(f, "EditToolStripButton")
                                                    Field(Of Control)(f, "TextBox2").Text = renamed
                                                    Click(f, "SaveToolStripButton")
                                                    f.Close()
                                                End Sub))
        Finally
            For Each table As String In {"p_sal_mali", "moein_hasab", "p_estekhdam"}
                Query("delete from " & table & " where code_dy=@p0", other)
            Next
        End Try
        Assert.Equal({"701001"}, listed)
        Assert.Equal(Query("select code_estekhdam from p_estekhdam where code_dy=@p0", Scope).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString() & " 701001").OrderBy(Function(t) t).ToArray(), types)
        Dim rows As DataTable = Query("select code_g,code_k,code_m,code_t from p_av_moarefi_Sanavat where name_Sanavat in (@p0,@p1)", name, renamed)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal({7, 1, 1, 0}, {0, 1, 2, 3}.Select(Function(i) CInt(rows.Rows(0)(i))).ToArray())
        Assert.Equal(1, Query("select name_Sanavat from p_av_moarefi_Sanavat where name_Sanavat=@p0", renamed).Rows.Count)
    End Sub

    ' "معرفی مرخصی": a leave type on a work-time item that "معرفی کارکرد" made, with its properties
    ' for a new employment type, is listed with that type's name. The company's second council,
    ' whose employment types have the same codes and other names (its type of that code made
    ' first), changes nothing. In a further council that has no employment type (registered with
    ' the payroll's defaults, as the accounting program's council form does), a leave type on a
    ' village default item of type 3, which F1 offers, is listed with its type's name empty.
    <Fact>
    Public Sub LeaveTypeIsListedWithTheCouncilsEmploymentType()
        Dim other As String = "9902", bare As String = "9903"
        Dim type As String = "پیمانی " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim item As String = "مرخصی " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim village As String = Nothing
        Dim code As Integer
        Dim listed As String() = Nothing, villageListed As String() = Nothing
        SecondCouncil(other)
        Try
            Payroll(EmploymentType(type),
                    Window(Of Frm_Main_payroll)(Sub(main) code = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", type)),
                    WorkItem(item, Function() code),
                    Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیمرخصیToolStripMenuItem")),
                    Window(Of D_Frm_Av_Morakhasi)(Sub(f)
                                                      Click(f, "newToolStripButton")
                                                      Press(f, "TextBoxX1", Keys.F1)
                                                  End Sub),
                    Window(Of F1_Frm_Av_karkard)(Sub(picker) Pick(picker, item)),
                    Window(Of D_Frm_Av_Morakhasi)(Sub(f)
                                                      Field(Of ComboBox)(f, "ComboBox2").SelectedIndex = 0
                                                      Field(Of ComboBox)(f, "megyas").SelectedIndex = 0
                                                      Click(f, "saveToolStripButton")
                                                      Tab(f, "TabControl2", "TabItem1")
                                                      Application.RaiseIdle(EventArgs.Empty)
                                                      listed = Field(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Where(Function(r) Trim(r.Cells(0).Value & "") = item).Select(Function(r) Trim(r.Cells(1).Value & "")).ToArray()
                                                      f.Close()
                                                  End Sub))
            Query("insert into dehyari(code_a,code_sh,code_b,code_da,code_dy,name_dy,sabt) values('0','0','0','0',@p0,N'دهیاری سوم',1)", bare)
            Query("insert into p_sal_mali(code,name,shoro,payan,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) select code,name,shoro,payan,sabt,flag,'0','0','0','0',@p0 from p_sal_mali where code_dy=@p1", bare, Scope)
            Miritor.set_data.SabtPhishfarzPayDeh("0", "0", "0", "0", bare)
            Council = bare
            Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیمرخصیToolStripMenuItem")),
                    Window(Of D_Frm_Av_Morakhasi)(Sub(f)
                                                      Click(f, "newToolStripButton")
                                                      Press(f, "TextBoxX1", Keys.F1)
                                                  End Sub),
                    Window(Of F1_Frm_Av_karkard)(Sub(picker)
                                                     Dim grid As DataGridView = Field(Of DataGridView)(picker, "DataGridView1")
                                                     Application.RaiseIdle(EventArgs.Empty)
                                                     grid.CurrentCell = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(2).Value & "") = "3").Cells(0)
                                                     village = Trim(grid.CurrentCell.Value & "")
                                                     Invoke(picker, "DataGridView1_CellDoubleClick", grid, New DataGridViewCellEventArgs(0, grid.CurrentRow.Index))
                                                 End Sub),
                    Window(Of D_Frm_Av_Morakhasi)(Sub(f)
                                                      Field(Of ComboBox)(f, "ComboBox2").SelectedIndex = 0
                                                      Field(Of ComboBox)(f, "megyas").SelectedIndex = 0
                                                      Click(f, "saveToolStripButton")
                                                      Tab(f, "TabControl2", "TabItem1")
                                                      Application.RaiseIdle(EventArgs.Empty)
                                                      villageListed = Field(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Where(Function(r) Trim(r.Cells(0).Value & "") = village).Select(Function(r) Trim(r.Cells(1).Value & "")).ToArray()
                                                      f.Close()
                                                  End Sub))
        Finally
            Council = Scope
            For Each table As String In {"p_sal_mali", "p_estekhdam"}
                Query("delete from " & table & " where code_dy=@p0", other)
            Next
            Miritor.set_data.DeleteDehyariPay("0", "0", "0", "0", bare)
            Query("delete from dehyari where code_dy=@p0", bare)
            SignIn()
        End Try
        Assert.True(Query("select code_morakhasi from p_av_moarefi_morakhasi where name_karkard=@p0", item).Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal({type}, listed)
        Assert.Equal({""}, villageListed)
    End Sub

    ' "معرفی مرخصی": a leave type on a work-time item whose name holds a percent sign (مرخصی 50%),
    ' searched by its name in the F1 picker and picked there, is saved.
    <Fact>
    Public Sub LeaveTypeOnAnItemWithAPercentSignIsSaved()
        Dim type As String = "قراردادی " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim item As String = "مرخصی 50% " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim code As Integer
        Payroll(EmploymentType(type),
                Window(Of Frm_Main_payroll)(Sub(main) code = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", type)),
                WorkItem(item, Function() code),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیمرخصیToolStripMenuItem")),
                Window(Of D_Frm_Av_Morakhasi)(Sub(f)
                                                  Click(f, "newToolStripButton")
                                                  Press(f, "TextBoxX1", Keys.F1)
                                              End Sub),
                Window(Of F1_Frm_Av_karkard)(Sub(picker)
                                                 Field(Of Control)(picker, "TextBoxx4").Text = item
                                                 Pick(picker, item)
                                             End Sub),
                Window(Of D_Frm_Av_Morakhasi)(Sub(f)
                                                  Field(Of ComboBox)(f, "ComboBox2").SelectedIndex = 0
                                                  Field(Of ComboBox)(f, "megyas").SelectedIndex = 0
                                                  Click(f, "saveToolStripButton")
                                                  f.Close()
                                              End Sub))
        Assert.True(Query("select code_morakhasi from p_av_moarefi_morakhasi where name_karkard=@p0", item).Rows.Count = 1, String.Join(" / ", Shown))
    End Sub

    ' "معرفی شهرها": a country saved on the first tab and opened there (double click) lists on the
    ' provinces tab a province saved there, which has no city yet, with its code; choosing the
    ' province's row reads that code.
    <Fact>
    Public Sub ProvinceWithNoCityIsListedWithItsCode()
        Dim country As String = "کشور " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim province As String = "استان " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim listed As String = Nothing, chosen As String = Nothing
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیشهرهToolStripMenuItem")),
                Window(Of A_Frm_Shahr)(Sub(f)
                                           Field(Of Control)(f, "TextboxX_chekadAll3").Text = country
                                           Field(Of Control)(f, "TextboxX_chekadAll2").Text = CStr(New Random().Next(100000, 999999))
                                           Click(f, "SaveToolStripButton")
                                           Dim countries As DataGridView = Field(Of DataGridView)(f, "DataGridView2")
                                           ClickRow(countries, 1, country)
                                           Invoke(f, "DataGridView2_CellDoubleClick", countries, New DataGridViewCellEventArgs(1, countries.CurrentRow.Index))
                                           Field(Of Control)(f, "TextboxX_chekadAll5").Text = province
                                           Click(f, "SaveToolStripButton")
                                           Dim provinces As DataGridView = Field(Of DataGridView)(f, "DataGridView3")
                                           ClickRow(provinces, 1, province)
                                           listed = Trim(provinces.CurrentRow.Cells(0).Value & "")
                                           chosen = Field(Of Control)(f, "TextboxX_chekadAll4").Text
                                           f.Close()
                                       End Sub))
        Dim code As String = Query("select code_ostan from p_ostan where name_ostan=@p0", province).Rows(0)(0).ToString()
        Assert.Equal(code, listed)
        Assert.Equal(code, chosen)
    End Sub

    ' "اطلاعات پرسنل", ضمائم: a file chosen in the attachments window of a new person is stored
    ' for that person and listed.
    <Fact>
    Public Sub StaffAttachmentIsStoredForThePerson()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Dim file As String = Path.Combine(Path.GetTempPath(), "مدرک" & code & ".pdf")
        IO.File.WriteAllBytes(file, {37, 80, 68, 70, 45, 49})
        Dim listed As New List(Of String)
        Dim attachments As Form_zamayem = Nothing
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "اطلاعاتپرسنلToolStripMenuItem")),
                Window(Of C_Frm_Etlate_persnel12)(Sub(f)
                                                      Click(f, "NewToolStripButton")
                                                      Field(Of Control)(f, "TextBox1").Text = code
                                                      Field(Of Control)(f, "TextBox2").Text = "زهرا"
                                                      Field(Of Control)(f, "TextBox3").Text = "احمدی"
                                                      Field(Of Control)(f, "TextBox10").Text = "00" & code & "13"
                                                      Field(Of ComboBox)(f, "ComboBox1").SelectedIndex = 0
                                                      Field(Of ComboBox)(f, "ComboBox2").SelectedIndex = 0
                                                      Click(f, "ToolStripButton10")
                                                  End Sub),
                Window(Of Form_zamayem)(Sub(f)
                                            attachments = f
                                            Click(f, "ButtonX14")
                                        End Sub),
                New Stage With {.Ready = Function() Front() IsNot Nothing AndAlso Front().GetType().Assembly Is GetType(Form).Assembly,
                                .Act = Sub()
                                           ' The file's name typed in the open dialog, and its Open button.
                                           Dim dialog As FileDialog = Field(Of FileDialog)(attachments, "OpenFileDialog1")
                                           Dim all As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
                                           CType(GetType(FileDialog).GetField("fileNameComboBox", all).GetValue(dialog), Control).Text = file
                                           GetType(FileDialog).GetMethod("OnClickOpenSaveButton", all).Invoke(dialog, {GetType(FileDialog).GetField("openSaveButton", all).GetValue(dialog), EventArgs.Empty})
                                       End Sub},
                Window(Of Form_zamayem)(Sub(f)
                                            Dim grid As Object = Field(Of Object)(f, "GridEX1")
                                            Dim rows As DataTable = CType(grid.GetType().GetProperty("DataSource").GetValue(grid), DataTable)
                                            listed.AddRange(rows.Rows.Cast(Of DataRow).Select(Function(r) r("name_file").ToString().Trim()))
                                            f.Close()
                                        End Sub),
                Window(Of C_Frm_Etlate_persnel12)(Sub(f)
                                                      Click(f, "SaveToolStripButton")
                                                      f.Close()
                                                  End Sub))
        Dim stored As DataTable = Query("select name,format from Table_P_zamayem where CodeRadif=@p0 and code_dy=@p1", code, Scope)
        Assert.True(stored.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal({37, 80, 68, 70, 45, 49}, CType(stored.Rows(0)("name"), Byte()).Select(Function(b) CInt(b)).ToArray())
        Assert.Equal("pdf", stored.Rows(0)("format").ToString().Trim())
        Assert.Equal({"مدرک" & code}, listed.ToArray())
    End Sub

    ' "معرفی شهرها": on the provinces tab, with the second province's row chosen, Enter in the
    ' search box highlights the first row, and Enter in the grid opens the cities of that
    ' highlighted province.
    <Fact>
    Public Sub EnterInProvinceSearchOpensTheHighlightedProvince()
        Dim country As String = "کشور " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim first As String = Nothing, opened As String = Nothing
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیشهرهToolStripMenuItem")),
                Window(Of A_Frm_Shahr)(Sub(f)
                                           Field(Of Control)(f, "TextboxX_chekadAll3").Text = country
                                           Field(Of Control)(f, "TextboxX_chekadAll2").Text = CStr(New Random().Next(100000, 999999))
                                           Click(f, "SaveToolStripButton")
                                           Dim countries As DataGridView = Field(Of DataGridView)(f, "DataGridView2")
                                           ClickRow(countries, 1, country)
                                           Invoke(f, "DataGridView2_CellDoubleClick", countries, New DataGridViewCellEventArgs(1, countries.CurrentRow.Index))
                                           For Each province As String In {"استان الف", "استان ب"}
                                               Field(Of Control)(f, "TextboxX_chekadAll5").Text = province
                                               Click(f, "SaveToolStripButton")
                                           Next
                                           Dim provinces As DataGridView = Field(Of DataGridView)(f, "DataGridView3")
                                           Application.RaiseIdle(EventArgs.Empty)
                                           first = Trim(provinces.Rows(0).Cells(0).Value & "")
                                           ClickRow(provinces, 0, Trim(provinces.Rows(1).Cells(0).Value & ""))
                                           Press(f, "TextBoxX9", Keys.Enter)
                                           Press(f, "DataGridView3", Keys.Enter)
                                           opened = Field(Of Control)(f, "TextboxX_chekadAll11").Text
                                           f.Close()
                                       End Sub))
        Assert.Equal(first, opened)
    End Sub

    ' "سازمانهای مرتبط": a branch whose account code is typed, not picked with F1, is saved with
    ' that account's codes.
    <Fact>
    Public Sub BranchIsSavedWithTheCodesOfItsTypedAccount()
        Dim branch As String = "شعبه " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "سازمانهایمرتبطToolStripMenuItem1")),
                Window(Of B_Frm_sazeman)(Sub(f)
                                             Tab(f, "TabControl1", "TabItem2")
                                             Click(f, "NewToolStripButton")
                                             Field(Of Control)(f, "TextboxX_fensaroAll2").Text = branch
                                             Field(Of Control)(f, "TextboxX3").Text = "701001"
                                             Click(f, "SaveToolStripButton")
                                             f.Close()
                                         End Sub))
        Dim rows As DataTable = Query("select code_g,code_k,code_m from p_shobe where name_shobe=@p0 and code_dy=@p1", branch, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal({7, 1, 1}, {0, 1, 2}.Select(Function(i) CInt(rows.Rows(0)(i))).ToArray())
    End Sub
End Class
