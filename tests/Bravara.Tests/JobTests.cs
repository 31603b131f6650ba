using System;
using System.Data;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using Bravara;
using Xunit;
using static Session;

/// <summary>
/// The company as calriro's village and year forms leave it: one registered village (Sabt), which
/// Fensaro's village button opens Bravara on, and a second village, each with its fiscal year for
/// this Shamsi year; the first village has next year's too.
/// </summary>
public class RegisteredVillage
{
    public const string CodeDy = "01/01/01/01/01";

    public RegisteredVillage()
    {
        string year = ClsFunction.MiladiToShamsi(DateTime.Now.Year + "", DateTime.Now.Month + "", DateTime.Now.Day + "").Substring(0, 4);
        string next = (int.Parse(year) + 1).ToString();
        if (Sql("select * from dehyari where code_dy='01'").Rows.Count > 0) return;
        Sql("insert into astan (code_a,name_a) values ('01',N'آذربایجان شرقی'); insert into shahrastan (code_a,code_sh,name_sh) values ('01','01',N'تبریز');" +
            "insert into bakhsh (code_a,code_sh,code_b,name_b) values ('01','01','01',N'مرکزی'); insert into dahastan (code_a,code_sh,code_b,code_da,name_da) values ('01','01','01','01',N'آجی چای');" +
            "insert into dehyari (code_a,code_sh,code_b,code_da,code_dy,name_dy,Sabt,Groh) values ('01','01','01','01','01',N'دهیاری آزمون',1,'0');" +
            "insert into dehyari (code_a,code_sh,code_b,code_da,code_dy,name_dy,Sabt,Groh) values ('01','01','01','01','02',N'دهیاری دوم',0,'0');" +
            "insert into sal_mali (code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values (1,@p0,@p1,@p2,'01','01','01','01','01');" +
            "insert into sal_mali (code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values (1,@p0,@p1,@p2,'01','01','01','01','02');" +
            "insert into sal_mali (code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values (2,@p3,@p4,@p5,'01','01','01','01','01')",
            year, year + "/01/01", year + "/12/29", next, next + "/01/01", next + "/12/29");
    }
}

public partial class JobTests : IClassFixture<RegisteredVillage>
{
    // A lookup list (education), two entries through its ribbon command and Save.
    [Fact]
    public void LookupEntriesAreSavedUnderTheirList()
    {
        InMain(main => Lookup(main, "buttonCommand15", "دیپلم", "لیسانس"));
        Assert.Equal(new[] { "1 دیپلم", "2 لیسانس" }, Rows("select Id, Name from Table_EP_Tarif where FormName=N'مدارک تحصیلی' and code_dy=@p0 order by Id", RegisteredVillage.CodeDy));
    }
}

public partial class JobTests
{
    /// <summary>
    /// A household through its register (ribbon "خانوار"): its address, the members button, each
    /// member in the members window (relation by its code in the relations list), then Save.
    /// </summary>
    static void Household(Frm_main1 main, string address, params string[][] members)
    {
        Command(main, "buttonCommand20");
        var form = Tab<Frm_ER_Khanevar>(main);
        Type(form, "TAddress", address);
        InDialog(() => Click(form, "ButtonX5"), afrad =>
        {
            foreach (string[] m in members)
            {
                Type(afrad, "tt1", m[3]);
                Type(afrad, "TName", m[0]);
                Type(afrad, "TLastname", m[1]);
                Invoke(afrad, "TLastname_KeyUp", null, null);
                Type(afrad, "TCodemelli", m[2]);
                Type(afrad, "TShomareShenasname", "12");
                Type(afrad, "TDateTavallod", "1360/01/01");
                Type(afrad, "TMobile", m[4]);
                Answering(DialogResult.Yes, () => Click(afrad, "SaveButton"));
            }
        });
        Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
    }

    /// <summary>The village's relations and two households (through their forms), once.</summary>
    static void People(Frm_main1 main)
    {
        if (Sql("select * from Table_ER_Khanevar_Afrad where code_dy=@p0", RegisteredVillage.CodeDy).Rows.Count > 0) return;
        Command(main, "buttonCommand19");
        var nesbat = Tab<Frm_EP_Adavat>(main);
        foreach (string name in new[] { "سرپرست", "همسر" })
        {
            Type(nesbat, "TName", name);
            Answering(DialogResult.Yes, () => Click(nesbat, "SaveToolStripButton"));
        }
        Household(main, "خیابان امام", new[] { "علی", "رضایی", "0499370899", "1", "09120000001" }, new[] { "زهرا", "رضایی", "0012345678", "2", "09120000002" });
        Household(main, "کوچه باغ", new[] { "حسن", "کریمی", "0076543210", "1", "09120000003" });
    }

    // Two households, the first with two members, through the register and its members window.
    [Fact]
    public void HouseholdsAreRegisteredWithTheirMembers()
    {
        InMain(People);
        DataTable kh = Sql("select Id, Address from Table_ER_Khanevar where code_dy=@p0 order by Id", RegisteredVillage.CodeDy);
        Assert.Equal(new[] { "1 خیابان امام", "2 کوچه باغ" }, kh.Rows.Cast<DataRow>().Select(r => r[0].ToString().Trim() + " " + r[1]).ToArray());
        DataTable afrad = Sql("select CodeKhanevar, Name, LastName, CodeMelli, Sarparast, Nesbat from Table_ER_Khanevar_Afrad where code_dy=@p0 order by CodeKhanevar, Id", RegisteredVillage.CodeDy);
        Assert.Equal(new[] { "1 علی رضایی 0499370899 True 1", "1 زهرا رضایی 0012345678 False 2", "2 حسن کریمی 0076543210 True 1" },
            afrad.Rows.Cast<DataRow>().Select(r => string.Join(" ", r.ItemArray.Select(x => x.ToString().Trim()))).ToArray());
        // The activity log tells what was saved: the household's code and its address.
        Assert.Contains(Rows("select Sharh from Table_Amalkard where code_dy=@p0 and Amal=N'ثبت'", RegisteredVillage.CodeDy), s => s.StartsWith("کد:2,") && s.Contains("آدرس:کوچه باغ,"));
    }
}

public partial class JobTests
{
    static string[] Rows(string sql, params object[] args)
    {
        return Sql(sql, args).Rows.Cast<DataRow>().Select(r => string.Join(" ", r.ItemArray.Select(x => x.ToString().Trim()))).ToArray();
    }

    /// <summary>Entries of a lookup list through its ribbon command.</summary>
    static void Lookup(Frm_main1 main, string command, params string[] names)
    {
        Command(main, command);
        var form = Tab<Frm_EP_Adavat>(main);
        foreach (string name in names)
        {
            Type(form, "TName", name);
            Answering(DialogResult.Yes, () => Click(form, "SaveToolStripButton"));
        }
    }

    // Two machines of a resident, with their plate numbers in three parts.
    [Fact]
    public void EquipmentIsRegisteredForItsOwnerWithItsPlate()
    {
        InMain(main =>
        {
            People(main);
            Lookup(main, "buttonCommand12", "تراکتور", "کمباین");
            Command(main, "buttonCommand25");
            var form = Tab<Frm_ER_Adavat1>(main);
            foreach (var (noe, plate) in new[] { ("تراکتور", new[] { "12", "ب", "345" }), ("کمباین", new[] { "67", "ج", "890" }) })
            {
                TypeAndLeave(form, "TLastName", "کریمی");
                TypeAndLeave(form, "TNoe", noe);
                Type(form, "TShomare1", plate[0]); Type(form, "TShomare2", plate[1]); Type(form, "TShomare3", plate[2]);
                Field<ComboBox>(form, "CoSukht").SelectedIndex = 0;
                Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
            }
        });
        Assert.Equal(new[] { "1 1 2 12,ب,345", "2 2 2 67,ج,890" }, Rows("select Id, Noe, LastName, Shomare from Table_ER_Adavat where code_dy=@p0 order by Id", RegisteredVillage.CodeDy));
    }

    // Two business licences of a resident.
    [Fact]
    public void BusinessLicencesAreRegisteredForTheirHolder()
    {
        InMain(main =>
        {
            People(main);
            Lookup(main, "buttonCommand18", "نانوایی", "بقالی");
            Command(main, "buttonCommand26");
            var form = Tab<Frm_ER_Parvane>(main);
            foreach (var (senf, no) in new[] { ("نانوایی", "101"), ("بقالی", "102") })
            {
                TypeAndLeave(form, "TLastName", "کریمی");
                TypeAndLeave(form, "TNoeSenf", senf);
                Type(form, "TShomareParvane", no);
                Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
            }
        });
        Assert.Equal(new[] { "1 1 2 1 101", "2 2 2 1 102" }, Rows("select Id, NoeSenf, LastName, Name, ShomareParvane from Table_ER_Parvane where code_dy=@p0 order by Id", RegisteredVillage.CodeDy));
    }

    // Two blocks, and two sub-blocks of the first (chosen by double-clicking it).
    [Fact]
    public void BlocksAndTheirSubBlocksAreRegistered()
    {
        InMain(main =>
        {
            Command(main, "buttonCommand47");
            var form = Tab<Frm_AR_Blok>(main);
            foreach (string name in new[] { "بلوک شمالی", "بلوک جنوبی" })
            {
                Type(form, "TBolukName", name);
                Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
            }
            DoubleClickRow(form, "Dg", 0);
            foreach (string name in new[] { "محله الف", "محله ب" })
            {
                Type(form, "TNamesub", name);
                Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
            }
        });
        Assert.Equal(new[] { "1 بلوک شمالی", "2 بلوک جنوبی" }, Rows("select Id, Name from Table_AR_Blok where code_dy=@p0 order by Id", RegisteredVillage.CodeDy));
        Assert.Equal(new[] { "1 1 محله الف", "1 2 محله ب" }, Rows("select CodeBoluk, Id, Name from Table_AR_ZirBlok where code_dy=@p0 order by Id", RegisteredVillage.CodeDy));
    }
}

public partial class JobTests
{
    /// <summary>
    /// Two lands of a resident through the land register, once: the first with a well and a deed
    /// shared with another resident, chosen in the person picker; the second with a six-dang deed.
    /// </summary>
    static void Lands(Frm_main1 main)
    {
        if (Sql("select * from Table_ER_Zamin where code_dy=@p0", RegisteredVillage.CodeDy).Rows.Count > 0) return;
        People(main);
        Lookup(main, "buttonCommand17", "زراعی", "مسکونی");
        Command(main, "buttonCommand24");
        var form = Tab<Frm_ER_Zamin>(main);
        TypeAndLeave(form, "TLastName", "کریمی");
        TypeAndLeave(form, "TNoeZamin", "زراعی");
        Type(form, "TMasahat", "500");
        Field<CheckBox>(form, "Chchah").Checked = true;
        Field<CheckBox>(form, "ChSanad").Checked = true;
        InDialog(() => Click(form, "BChah"), chah =>
        {
            Type(chah, "TDateHafr", "1400/01/01");
            Type(chah, "TOmg", "40");
            Answering(DialogResult.Yes, () => Click(chah, "SaveButton"));
        });
        InDialog(() => Click(form, "BSanad"), sanad =>
        {
            Field<ComboBox>(sanad, "CoNoesanad").SelectedIndex = 0;
            Field<ComboBox>(sanad, "CoNoemalekiat").SelectedIndex = 1;
            Type(sanad, "TMizanMalekiat", "3");
            Answering(DialogResult.Yes, () => Click(sanad, "SaveButton"));
            InDialog(() => TypeAndLeave(sanad, "TLastName", "رضایی"), picker =>
            {
                var grid = Field<Janus.Windows.GridEX.GridEX>(picker, "Dg");
                grid.Row = Enumerable.Range(0, grid.RowCount).First(i => grid.GetRow(i).Cells[2].Value.ToString() == "زهرا");
                Click(picker, "ToolStripButton1");
            });
            Type(sanad, "TMizanMalekiat", "3");
            Answering(DialogResult.Yes, () => Click(sanad, "SaveButton"));
        });
        Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
        TypeAndLeave(form, "TLastName", "کریمی");
        TypeAndLeave(form, "TNoeZamin", "مسکونی");
        Type(form, "TMasahat", "200");
        Field<CheckBox>(form, "ChSanad").Checked = true;
        InDialog(() => Click(form, "BSanad"), sanad =>
        {
            Field<ComboBox>(sanad, "CoNoesanad").SelectedIndex = 1;
            Field<ComboBox>(sanad, "CoNoemalekiat").SelectedIndex = 0;
            Answering(DialogResult.Yes, () => Click(sanad, "SaveButton"));
        });
        Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
    }

    // Two lands of a resident; the first with a well and a deed shared with another resident,
    // chosen in the person picker.
    [Fact]
    public void LandsAreRegisteredWithTheirWellAndDeed()
    {
        InMain(Lands);
        Assert.Equal(new[] { "1 1 500.00 2 1 True", "2 2 200.00 2 1 True" }, Rows("select Id, NoeZamin, Masahat, LastName, Name, Sanad from Table_ER_Zamin where code_dy=@p0 order by Id", RegisteredVillage.CodeDy));
        Assert.Equal(new[] { "1 1 1400/01/01 40" }, Rows("select Id, CodeZamin, DateHafr, Omg from Table_ER_Zamin_Chah where code_dy=@p0", RegisteredVillage.CodeDy));
        Assert.Equal(new[] { "1 1 2 1 3", "2 1 1 2 3", "0 2 2 1 6" }, Rows("select Id, CodeZamin, LastName, Name, MizanMalekiat from Table_ER_Zamin_Sanad where code_dy=@p0 order by CodeZamin, Id", RegisteredVillage.CodeDy));
    }
}

public partial class JobTests
{
    /// <summary>
    /// The levies through their definitions: a levy of a fixed yearly amount and a levy by
    /// formula (fence length times the levy coefficient times 100); each gets its rule on the second tab.
    /// </summary>
    static void Levies(Frm_main1 main)
    {
        if (Sql("select * from Table_AR_M_Avarez_Formul where code_dy=@p0", RegisteredVillage.CodeDy).Rows.Count > 0) return;
        Command(main, "buttonCommand31");
        var form = Tab<Frm_AR_M_Avarez>(main);
        foreach (var (name, kind) in new[] { ("عوارض زباله", 0), ("عوارض حصار کشی و دیوار کشی", 1) })
        {
            Type(form, "TName", name);
            Field<ComboBox>(form, "CoMablagh").SelectedIndex = kind;
            Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
        }
        var grid = Field<Janus.Windows.GridEX.GridEX>(form, "Dg");
        DoubleClickRow(form, "Dg", Enumerable.Range(0, grid.RowCount).First(i => grid.GetRow(i).Cells["Name"].Value.ToString() == "عوارض زباله"));
        Type(form, "TDateSodur", "1403/01/01");
        Type(form, "TDateEjra", "1403/01/01");
        Field<ComboBox>(form, "CoMabnayemohasebe").SelectedIndex = 2;
        Type(form, "TmablaghSabet", "150000");
        Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
        Field<DevComponents.DotNetBar.TabControl>(form, "tab1").SelectedTabIndex = 0;
        DoubleClickRow(form, "Dg", Enumerable.Range(0, grid.RowCount).First(i => grid.GetRow(i).Cells["Name"].Value.ToString() == "عوارض حصار کشی و دیوار کشی"));
        Type(form, "TDateSodur", "1403/01/01");
        Type(form, "TDateEjra", "1403/01/01");
        Field<ComboBox>(form, "CoMabnayemohasebe").SelectedIndex = 3;
        InDialog(() => Click(form, "BFormol"), formol =>
        {
            var forms = Field<Janus.Windows.GridEX.GridEX>(formol, "DgForm");
            foreach (string factor in new[] { "مشخصات ملک", "ضرائب عوارض" })
            {
                forms.Row = Enumerable.Range(0, forms.RowCount).First(i => forms.GetRow(i).Cells["NameForm"].Value.ToString() == factor);
                Invoke(forms, "OnClick", EventArgs.Empty);
                DoubleClickRow(formol, "DgP", 0);
                Click(formol, "BStar");
            }
            foreach (string b in new[] { "B1", "Bsefr", "Bsefr" }) Click(formol, b);
            Answering(DialogResult.Yes, () => Click(formol, "SaveButton"));
        });
        Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
    }

    // Two levies, one of a fixed amount and one by a formula built from the coefficient list.
    [Fact]
    public void LeviesAreDefinedWithTheirRulesAndFormula()
    {
        InMain(Levies);
        string[] levies = Rows("select Name, NoeMablagh, Khosusiat from Table_AR_M_Avarez where code_dy=@p0 and Name in (N'عوارض زباله', N'عوارض حصار کشی و دیوار کشی') order by Id", RegisteredVillage.CodeDy);
        Assert.Equal(new[] { "عوارض زباله مبلغ ثابت دارد 1", "عوارض حصار کشی و دیوار کشی محاسبه با فرمول 1" }, levies);
        Assert.Equal(new[] { "سالانه 150000", "موردی 0" }, Rows("select n.MabnayeMohasebe, n.Mablagh from Table_AR_M_Avarez_nahvemohasebe n join Table_AR_M_Avarez a on a.Id=n.CodeAvarez and a.code_dy=n.code_dy where n.code_dy=@p0 order by a.Id", RegisteredVillage.CodeDy));
        Assert.Equal(new[] { "L ,*,B ,*,1,0,0" }, Rows("select FormulEn from Table_AR_M_Avarez_Formul where code_dy=@p0", RegisteredVillage.CodeDy));
    }
}

public partial class JobTests
{
    /// <summary>
    /// The refuse levy (150000 a year) run over a year for the two residents the people window
    /// lists, all chosen at once (its bulk copy), stored and computed, once.
    /// </summary>
    static void GroupRun(Frm_main1 main)
    {
        OpeningBalances(main);
        if (Sql("select * from Table_AR_Mohasebe where code_dy=@p0", RegisteredVillage.CodeDy).Rows.Count > 0) return;
        Command(main, "buttonCommand30");
        var form = Tab<Frm_AR_Mohasebea>(main);
        TypeAndLeave(form, "TName", "زباله");
        Type(form, "TAzDate", "1403/01/01");
        Type(form, "TTaDate", "1403/12/29");
        Type(form, "TMohlat", "30");
        InDialog(() => Click(form, "BSelect"), ashkhas => Click(ashkhas, "BAllForward"));
        Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
        var list = Field<Janus.Windows.GridEX.GridEX>(form, "DgList");
        list.Row = list.RowCount - 1;
        Invoke(list, "OnMouseDown", new MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0));
        Click(form, "MohasebeButton");
    }

    // A group run of the refuse levy for the village's three residents; the resident with an
    // unpaid opening balance of that levy carries it on his bill.
    [Fact]
    public void GroupLevyRunBillsEveryResident()
    {
        InMain(GroupRun);
        Assert.Equal(new[] { "1 1 150000 0", "1 2 150000 0", "2 1 150000 50000" },
            Rows("select z.IdKanevar, z.IdAfrad, z.MablaghAvarez, z.BedehiGabli from Table_AR_Mohasebe_ZirList z join Table_AR_Mohasebe m on m.Id=z.IdMohasebe and m.code_dy=z.code_dy join Table_AR_M_Avarez a on a.Id=m.IdAvarez and a.code_dy=m.code_dy where z.code_dy=@p0 and a.Name=N'عوارض زباله' order by z.IdKanevar, z.IdAfrad", RegisteredVillage.CodeDy));
    }
}

public partial class JobTests
{
    // The bill lines of a group run (a second run of the refuse levy, deleted at the end, as the
    // other jobs read the first): a discount typed on the second resident's line is stored on that
    // line alone, a discount over the line's levy and arrears is refused, and deleting that line
    // (the grid's row menu) removes it alone.
    [Fact]
    public void GroupLevyRunLinesAreDiscountedAndDeletedOneByOne()
    {
        string run = null;
        InMain(main =>
        {
            GroupRun(main);
            Command(main, "buttonCommand30");
            var form = Tab<Frm_AR_Mohasebea>(main);
            Field<DevComponents.DotNetBar.TabControl>(form, "tab1").SelectedTabIndex = 0;
            Click(form, "NewButton");
            string year = ClsFunction.MiladiToShamsi(DateTime.Now.Year + "", DateTime.Now.Month + "", DateTime.Now.Day + "").Substring(0, 4);
            TypeAndLeave(form, "TName", "زباله");
            Type(form, "TDateMohasebe", (int.Parse(year) + 1) + "/01/01");
            Type(form, "TAzDate", "1404/01/01");
            Type(form, "TTaDate", "1404/12/29");
            Type(form, "TMohlat", "30");
            InDialog(() => Click(form, "BSelect"), ashkhas => Click(ashkhas, "BAllForward"));
            Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
            var list = Field<Janus.Windows.GridEX.GridEX>(form, "DgList");
            list.Row = list.RowCount - 1;
            Invoke(list, "OnMouseDown", new MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0));
            run = Field<Control>(form, "TId").Text.Trim();
            Click(form, "MohasebeButton");
            string[] Lines() => Rows("select Id, IdKanevar, IdAfrad, Moavaghe, Takhfif, Address from Table_AR_Mohasebe_ZirList where code_dy=@p0 and IdMohasebe=@p1 order by Id", RegisteredVillage.CodeDy, run);
            string[] before = Lines();
            Assert.Equal(3, before.Length);

            Answering(DialogResult.Yes, () => Click(form, "EditButton"));
            var grid = Field<Janus.Windows.GridEX.GridEX>(form, "DgRiz");
            grid.Row = 1;
            string line = grid.GetRow(1).Cells[0].Value.ToString();
            Assert.Equal(before[1].Split(' ')[0], line);
            Assert.Empty(Answering(DialogResult.OK, () => TypeCell(grid, 7, "20000")));
            string[] discounted = Lines();
            Assert.Equal(new[] { before[0], before[2] }, new[] { discounted[0], discounted[2] });
            Assert.Equal(before[1].Split(' ').Take(4).Concat(new[] { "20000.00" }), discounted[1].Split(' ').Take(5));

            DataRow amounts = Sql("select MablaghAvarez, Moavaghe from Table_AR_Mohasebe_ZirList where code_dy=@p0 and IdMohasebe=@p1 and Id=@p2", RegisteredVillage.CodeDy, run, line).Rows[0];
            decimal over = Convert.ToDecimal(amounts[0]) + Convert.ToDecimal(amounts[1]) + 1;
            grid.Row = 1;
            Assert.Contains("مبلغ تخفیف بزرگتر از جمع مبلغ عوارض و معوقه است", Answering(DialogResult.OK, () => TypeCell(grid, 7, over.ToString())));
            Assert.Equal(discounted, Lines());

            grid.Row = 1;
            var menu = Field<ContextMenuStrip>(form, "ContextMenuStrip1");
            Answering(DialogResult.Yes, () => Invoke(menu, "OnItemClicked", new ToolStripItemClickedEventArgs(Field<ToolStripItem>(form, "ToolStripMenuItem1"))));
            Assert.Equal(new[] { discounted[0], discounted[2] }, Lines());

            Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
            Field<DevComponents.DotNetBar.TabControl>(form, "tab1").SelectedTabIndex = 0;
            list.Row = list.RowCount - 1;
            Invoke(list, "OnMouseDown", new MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0));
            Answering(DialogResult.Yes, () => Click(form, "EditButton"));
            Answering(DialogResult.Yes, () => Click(form, "DeleteButton"));
        });
        Assert.Empty(Rows("select Id from Table_AR_Mohasebe where code_dy=@p0 and Id=@p1 union all select Id from Table_AR_Mohasebe_ZirList where code_dy=@p0 and IdMohasebe=@p1", RegisteredVillage.CodeDy, run));
    }
}

public partial class JobTests
{
    // The support user (code 110) releases the edit locks of a household and a lookup entry
    // open for editing (the edits are then saved), then deletes the village's data.
    [Fact]
    public void SupportUserReleasesLocksAndDeletesTheVillagesData()
    {
        InMain(main =>
        {
            People(main);
            Command(main, "buttonCommand20");
            var kh = Tab<Frm_ER_Khanevar>(main);
            Type(kh, "TId", "1");
            Answering(DialogResult.Yes, () => Click(kh, "EditButton"));
            Command(main, "buttonCommand19");
            var nesbat = Tab<Frm_EP_Adavat>(main);
            Type(nesbat, "TId", "1");
            Answering(DialogResult.Yes, () => Click(nesbat, "EditButton"));
            Assert.Equal(new[] { "True", "True" }, Rows("select Flag from Table_ER_Khanevar where code_dy=@p0 and Id=1 union all select Flag from Table_EP_Tarif where code_dy=@p0 and FormName=N'نسبت خانوادگی' and Id=1", RegisteredVillage.CodeDy));
            Assert.Equal(new[] { "باز کردن قفل شبکه انجام شد" }, Answering(DialogResult.OK, () => Command(main, "buttonCommand28")));
            Assert.Equal(new[] { "False", "False" }, Rows("select Flag from Table_ER_Khanevar where code_dy=@p0 and Id=1 union all select Flag from Table_EP_Tarif where code_dy=@p0 and FormName=N'نسبت خانوادگی' and Id=1", RegisteredVillage.CodeDy));
            Answering(DialogResult.Yes, () => Click(kh, "SaveButton"));
            Answering(DialogResult.Yes, () => Click(nesbat, "SaveToolStripButton"));
            Answering(DialogResult.Yes, () => Command(main, "buttonCommand48"));
        }, "110");
        Assert.Empty(Rows("select Id from Table_ER_Khanevar where code_dy=@p0 union all select Id from Table_ER_Khanevar_Afrad where code_dy=@p0 union all select Id from Table_EP_Tarif where code_dy=@p0", RegisteredVillage.CodeDy));
    }

    // The support user's permit print settings, saved through their window.
    [Fact]
    public void PermitPrintSettingsAreSaved()
    {
        InMain(main => InDialog(() => Command(main, "buttonCommand69"), setting =>
        {
            Click(setting, "New");
            Field<CheckBox>(setting, "TakF2").Checked = false;
            Field<CheckBox>(setting, "N_A5").Checked = false;
            Type(setting, "Serial_Parvane", "2001");
            Answering(DialogResult.Yes, () => Click(setting, "Save"));
        }), "110");
        Assert.Equal(new[] { "True False True 2001" }, Rows("select TakF1, TakF2, N_A4, Serial_Parvane from Table_Setting where N_A5=0"));
    }

    // The about window, closed with Escape.
    [Fact]
    public void AboutWindowShowsTheVersionAndClosesWithEscape()
    {
        InMain(main => InDialog(() => Command(main, "buttonCommand11"), about =>
        {
            Assert.StartsWith("ورژن نرم افزار", about.Controls.Find("LabelX4", true)[0].Text);
            Invoke(about, "OnKeyDown", new KeyEventArgs(Keys.Escape));
            Assert.False(about.Visible);
        }));
    }
}

public partial class JobTests
{
    /// <summary>Types a value into a cell of a grid's current row, as the user does, and leaves the cell.</summary>
    static void TypeCell(Janus.Windows.GridEX.GridEX grid, int column, object value)
    {
        grid.CurrentColumn = grid.RootTable.Columns[column];
        grid.SetValue(column, value);
        Invoke(grid, "OnCellEndEdit", new DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, grid.CurrentCell.RowIndex));
    }

    /// <summary>Two opening balances of a resident (refuse and fence levies), typed into the grid, once.</summary>
    static void OpeningBalances(Frm_main1 main)
    {
        People(main);
        Levies(main);
        if (Sql("select * from Table_AR_Avaledore where code_dy=@p0", RegisteredVillage.CodeDy).Rows.Count > 0) return;
        Command(main, "buttonCommand50");
        var form = Tab<Frm_AR_Avaledore>(main);
        var grid = Field<Janus.Windows.GridEX.GridEX>(form, "Dg");
        Type(form, "TDate", "1403/01/01");
        Invoke(Field<Control>(form, "TDate"), "OnKeyDown", new KeyEventArgs(Keys.Enter));
        foreach (var (levy, talab) in new[] { ("زباله", "50000"), ("حصار", "70000") })
        {
            grid.Row = grid.RowCount - 1;
            TypeCell(grid, 1, "کریمی");
            TypeCell(grid, 3, levy);
            grid.CurrentColumn = grid.RootTable.Columns[4];
            TypeCell(grid, 4, talab);
            grid.CurrentColumn = grid.RootTable.Columns[7];
            Invoke(grid, "OnKeyDown", new KeyEventArgs(Keys.Enter));
        }
        Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
    }

    // Two opening balances of a resident (refuse and fence levies), typed into the grid.
    [Fact]
    public void OpeningBalancesAreEnteredInTheGrid()
    {
        InMain(OpeningBalances);
        Assert.Equal(new[] { "2 1 عوارض زباله 50000", "2 1 عوارض حصار کشی و دیوار کشی 70000" },
            Rows("select o.LastName, o.Name, a.Name, o.Talab from Table_AR_Avaledore o join Table_AR_M_Avarez a on a.Id=o.Avarez and a.code_dy=o.code_dy where o.code_dy=@p0 order by o.Id", RegisteredVillage.CodeDy));
    }
}

public partial class JobTests
{
    // The residents' balances add the group levy to what each billed resident owes (with his opening
    // balances where the opening-balance test entered them), and the ledger of one of them shows the levy.
    [Fact]
    public void BalancesAndLedgerShowTheGroupLevy()
    {
        InMain(main =>
        {
            GroupRun(main);
            Command(main, "buttonCommand22");
            var taraz = Tab<Frm_AR_Taraz>(main);
            DataTable dt = (DataTable)Field<Janus.Windows.GridEX.GridEX>(taraz, "Dg").DataSource;
            // What each resident owes: the group levy (150000), with his opening balances and individual levies where other jobs entered them.
            long Owed(int kh, int id) => 150000 + Rows("select Talab from Table_AR_Avaledore where code_dy=@p0 and LastName=@p1 and Name=@p2 union all select Mab-Takhpiph from Table_AR_MohasebeFardi where code_dy=@p0 and CodeKhanevar=@p1 and IdShaksh=@p2", RegisteredVillage.CodeDy, kh, id).Sum(v => (long)decimal.Parse(v));
            var talab = dt.Rows.Cast<DataRow>().ToDictionary(r => r["Name1"].ToString(), r => Convert.ToInt64(r["Talab"]));
            Assert.Equal(Owed(1, 1), talab["علی رضایی"]);
            Assert.Equal(Owed(2, 1), talab["حسن کریمی"]);
            Command(main, "buttonCommand4");
            var daftar = Tab<Frm_AR_Daftar>(main);
            TypeAndLeave(daftar, "TLastName", "کریمی");
            Click(daftar, "LoadButton");
            DataTable lines = (DataTable)Field<Janus.Windows.GridEX.GridEX>(daftar, "Dg").DataSource;
            Assert.Contains("محاسبه عوارض عوارض زباله 150000", lines.Rows.Cast<DataRow>().Select(r => r["sharh1"] + " " + Convert.ToInt64(r["MablaghAvarez1"])));
        });
    }
}

public partial class JobTests
{
    /// <summary>The fence levy's coefficient (B) for the village's group 0 and another group, through the coefficient lists, once.</summary>
    static Frm_AR_Am_Arse_Darsad1 Coefficients(Frm_main1 main)
    {
        Command(main, "buttonCommand53");
        var form = Tab<Frm_AR_Am_Arse_Darsad1>(main);
        var grid = Field<Janus.Windows.GridEX.GridEX>(form, "Dg");
        DoubleClickRow(form, "Dg", Enumerable.Range(0, grid.RowCount).First(i => grid.GetRow(i).Cells[1].Value.ToString() == "حصار کشی"));
        if (Sql("select * from Table_ER_Zarayeb where code_dy=@p0", RegisteredVillage.CodeDy).Rows.Count > 0) return form;
        foreach (var (group, darsad) in new[] { (0, "500"), (1, "700") })
        {
            Field<ComboBox>(form, "Co2").SelectedIndex = group;
            Type(form, "TDarsad", darsad);
            Type(form, "TAzMetrajh", "1400/01/01");
            Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
        }
        return form;
    }

    // The fence levy's coefficients of two groups, entered in its list, the first copied to the
    // second village; a table of building values, opened from its list, with the value of two
    // building types.
    [Fact]
    public void LevyCoefficientsAndBuildingValuesAreEntered()
    {
        InMain(main =>
        {
            var coefficients = Coefficients(main);
            Field<CheckBox>(coefficients, "ChSal").Checked = false;
            Field<Janus.Windows.GridEX.GridEX>(coefficients, "DgDaftarche").Row = 0;
            Invoke(coefficients, "DgDaftarche_MouseDown", null, null);
            InDialog(() => Click(coefficients, "toolStripButton1"), villages =>
            {
                var grid = Field<Janus.Windows.GridEX.GridEX>(villages, "Dg");
                grid.GetRow(Enumerable.Range(0, grid.RowCount).Single(i => grid.GetRow(i).Cells["code_dy"].Value.ToString().Trim() == "02")).Cells[0].Value = true;
                Click(villages, "CopyButton");
            });
            Lookup(main, "buttonCommand3", "اسکلت بتنی", "اسکلت فلزی");
            Command(main, "buttonCommand54");
            var form = Tab<Frm_AR_Am_Ayan>(main);
            Type(form, "TName", "ارزش ساختمان 1403");
            Type(form, "TDateSodur", "1403/01/01");
            Type(form, "TdateEjra", "1403/01/01");
            Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
            DoubleClickRow(form, "Dg", 0);
            foreach (var (type, value) in new[] { ("اسکلت بتنی", "3000000"), ("اسکلت فلزی", "2500000") })
            {
                TypeAndLeave(form, "TIdSakhteman", type);
                Type(form, "TMablagh", value);
                Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
            }
        });
        foreach (var (village, coefficients) in new[] { (RegisteredVillage.CodeDy, new[] { "0 0 500.00 1400/01/01", "0 1 700.00 1400/01/01" }), ("01/01/01/01/02", new[] { "0 0 500.00 1400/01/01" }) })
            Assert.Equal(coefficients, Rows("select l.Noe, z.NoeGroh, z.Darsad, z.DateAs from Table_ER_Zarayeb z join Table_ER_ZarayebList l on l.Id=z.IdZ where z.code_dy=@p0 order by z.NoeGroh", village));
        Assert.Equal(new[] { "ارزش ساختمان 1403 اسکلت بتنی 3000000", "ارزش ساختمان 1403 اسکلت فلزی 2500000" },
            Rows("select a.Name, t.Name, d.Mablagh from Table_AR_Am_Ayan_Daftarche d join Table_AR_Am_Ayan a on a.Id=d.CodeArzesh and a.code_dy=d.code_dy join Table_EP_Tarif t on t.Id=d.NoeSakhteman and t.code_dy=d.code_dy and t.FormName=N'نوع ساختمان' where d.code_dy=@p0 order by d.Id", RegisteredVillage.CodeDy));
    }

    // A building permit levy's list, and two coefficients of it, the second from a later
    // date: declined at the question, it leaves the first open-ended.
    [Fact]
    public void DecliningALaterPermitCoefficientKeepsTheEarlierOneOpen()
    {
        InMain(main =>
        {
            Command(main, "buttonCommand53");
            var form = Tab<Frm_AR_Am_Arse_Darsad1>(main);
            Field<ComboBox>(form, "Co1").SelectedIndex = 1;
            Type(form, "TName", "عوارض پروانه ساختمان مسکونی");
            Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
            DoubleClickRow(form, "Dg", Field<Janus.Windows.GridEX.GridEX>(form, "Dg").RowCount - 1);
            foreach (var (from, answer) in new[] { ("1409/01/01", DialogResult.Yes), ("1410/01/01", DialogResult.No) })
            {
                foreach (string box in new[] { "ZTH", "ZTA", "ZTD", "ZPB", "ZPS" }) Type(form, box, "10");
                Type(form, "DateAs", from);
                Answering(answer, () => Click(form, "SaveButton"));
            }
        });
        Assert.Equal(new[] { "1409/01/01 " }, Rows("select DateAs, DateTa from Table_ER_ZarayebParvane where code_dy=@p0", RegisteredVillage.CodeDy));
    }

    // A fence levy's list whose name is longer than the title holds opens with the name's first
    // 50 characters as its title.
    [Fact]
    public void ALongListNameIsCutToFiftyCharactersInTheTitle()
    {
        string name = "عوارض صدور مجوز حصار کشی و دیوار کشی برای املاک مسکونی و تجاری";
        InMain(main =>
        {
            Command(main, "buttonCommand53");
            var form = Tab<Frm_AR_Am_Arse_Darsad1>(main);
            Field<ComboBox>(form, "Co1").SelectedIndex = 0;
            Type(form, "TName", name);
            Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
            var grid = Field<Janus.Windows.GridEX.GridEX>(form, "Dg");
            grid.Row = grid.RowCount - 1;
            Invoke(form, "Dg_MouseDown", null, null);
            DoubleClickRow(form, "Dg", grid.RowCount - 1);
            Assert.Equal("نام :" + name.Substring(0, 50), Field<ToolStripLabel>(form, "TitleLabel").Text);
        });
    }
}

public partial class JobTests
{
    /// <summary>Picks the row of a picker's grid whose cell holds the text, and presses its select button.</summary>
    static void Pick(Form picker, string grid, int column, string text, string button)
    {
        var g = Field<Janus.Windows.GridEX.GridEX>(picker, grid);
        g.Row = Enumerable.Range(0, g.RowCount).First(i => g.GetRow(i).Cells[column].Value.ToString().Trim() == text);
        Click(picker, button);
    }

    /// <summary>
    /// The individual levy window (ribbon) on the fence levy, picked from the levy list; the fence
    /// levy of two residents, each by the length of their fence, once.
    /// </summary>
    static Frm_AR_MohasebeFardi FenceLevies(Frm_main1 main)
    {
        People(main);
        Levies(main);
        Coefficients(main);
        Command(main, "buttonCommand57");
        var form = Tab<Frm_AR_MohasebeFardi>(main);
        bool done = Sql("select * from Table_AR_MohasebeFardi where code_dy=@p0", RegisteredVillage.CodeDy).Rows.Count > 0;
        foreach (var (name, length) in done ? new[] { ("", "") } : new[] { ("حسن", "120"), ("زهرا", "80") })
        {
            InDialog(() => Click(form, "buttonX2"), picker => Pick(picker, "Dg", 1, "عوارض حصار کشی و دیوار کشی", "ApplyButton"));
            if (done) break;
            InDialog(() => Invoke(Field<Control>(form, "TNameShakhash"), "OnKeyDown", new KeyEventArgs(Keys.F1)),
                picker => Pick(picker, "Dg", 2, name, "ToolStripButton1"));
            Type(form, "TL", length);
            Click(form, "BtnMohasebe");
            Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
        }
        return form;
    }

    // A resident's fence levy edited and saved, then edited again: its save released the lock
    // its edit set, so the second edit is not refused as opened by another user.
    [Fact]
    public void AFenceLevyIsEditedAgainAfterItsSave()
    {
        InMain(main =>
        {
            var form = FenceLevies(main);
            // Unlocked, as the first edit finds it (a run stopped between an edit and its save leaves it locked).
            Sql("update Table_AR_MohasebeFardi set Flag=0 where code_dy=@p0 and Id=1", RegisteredVillage.CodeDy);
            Field<DevComponents.DotNetBar.TabControl>(form, "tabControl2").SelectedTabIndex = 0;
            for (int i = 0; i < 2; i++)
            {
                Type(form, "TId", "");
                Type(form, "TId", "1");
                Assert.DoesNotContain(Answering(DialogResult.Yes, () => Click(form, "EditButton")), m => m.Contains("کاربر دیگری"));
                Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
            }
        });
        Assert.Equal(new[] { "False" }, Rows("select Flag from Table_AR_MohasebeFardi where code_dy=@p0 and Id=1", RegisteredVillage.CodeDy));
    }

    // The fence levy of two residents, each by the length of their fence (L * B * 100, B = 5).
    [Fact]
    public void IndividualFenceLevyFollowsTheLengthEntered()
    {
        InMain(main => FenceLevies(main));
        Assert.Equal(new[] { "2 1 120.00 60000", "1 2 80.00 40000" },
            Rows("select CodeKhanevar, IdShaksh, ToleHesar, Mab from Table_AR_MohasebeFardi where code_dy=@p0 order by Id", RegisteredVillage.CodeDy));
    }
}

public partial class JobTests
{
    // A public and a private premises, each with a resident in charge, its type and the owner's
    // land (the resident's second land, from the land picker: by the last name typed, then by F1);
    // each record loaded again shows its type names and the owner's land.
    [Fact]
    public void PremisesAreRegisteredWithTheResidentInCharge()
    {
        InMain(main =>
        {
            Lands(main);
            Lookup(main, "buttonCommand16", "مسجد", "مغازه");
            Lookup(main, "buttonCommand3", "آجری");
            foreach (var (command, noe) in new[] { ("buttonCommand23", "مسجد"), ("buttonCommand21", "مغازه") })
            {
                Command(main, command);
                var form = Tab<Frm_ER_Amaken_OM>(main);
                TypeAndLeave(form, "TLastNameMasul", "کریمی");
                InDialog(() =>
                {
                    if (form is Frm_ER_Amaken_Kh) Invoke(Field<Control>(form, "TLastNameMalek"), "OnKeyDown", new KeyEventArgs(Keys.F1));
                    else TypeAndLeave(form, "TLastNameMalek", "کریمی");
                }, picker =>
                {
                    Field<Janus.Windows.GridEX.GridEX>(picker, "DgF1").Row = 1;
                    Click(picker, "ToolStripButton1");
                });
                TypeAndLeave(form, "TNoe", noe);
                if (form is Frm_ER_Amaken_Kh) TypeAndLeave(form, "TNoeSakhteman", "آجری");
                Type(form, "TAddress", "میدان " + noe);
                Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
                Type(form, "TId", "1");
                var boxes = new[] { "TLastNameMalek", "TNameMalek", "TNoe" }.Concat(form is Frm_ER_Amaken_Kh ? new[] { "TNoeSakhteman" } : new string[0]);
                Assert.Equal("کریمی حسن " + noe + (form is Frm_ER_Amaken_Kh ? " آجری" : ""), string.Join(" ", boxes.Select(b => Field<Control>(form, b).Text)));
            }
        });
        Assert.Equal(new[] { "1 2 1 2 1 میدان مسجد" }, Rows("select Id, LastNameMasul, NameMasul, LastNameMalek, NoeZamin, Address from Table_ER_Amaken_Om where code_dy=@p0", RegisteredVillage.CodeDy));
        Assert.Equal(new[] { "1 2 1 2 2 1 میدان مغازه" }, Rows("select Id, LastNameMalekM, NameMalekM, LastNameMalek, NoeZamin, NoeSakhteman, Address from Table_ER_Amaken_Kh where code_dy=@p0", RegisteredVillage.CodeDy));
    }
}

public partial class JobTests
{
    // A civil project with two helpers and a visit, through the project form's helper and visit windows.
    [Fact]
    public void ProjectIsRegisteredWithItsHelpersAndVisits()
    {
        InMain(main =>
        {
            Command(main, "buttonCommand62");
            var form = Tab<Form_ER_Proje>(main);
            Type(form, "Name", "آسفالت کوچه");
            Type(form, "MabB", "5000000");
            Type(form, "DateS", "1403/02/01");
            InDialog(() => Click(form, "buttonX2"), afrad =>
            {
                foreach (var (name, amount) in new[] { ("حسن کریمی", "200000"), ("علی رضایی", "300000") })
                {
                    afrad.Controls.Find("TName", true)[0].Text = name;
                    afrad.Controls.Find("TNoeK", true)[0].Text = "نقدی";
                    afrad.Controls.Find("TMab", true)[0].Text = amount;
                    Answering(DialogResult.Yes, () => Click(afrad, "SaveButton"));
                }
            });
            InDialog(() => Click(form, "buttonX1"), bazdid =>
            {
                bazdid.Controls.Find("TDateB", true)[0].Text = "1403/03/01";
                bazdid.Controls.Find("TMozo", true)[0].Text = "بازدید بخشدار";
                Answering(DialogResult.Yes, () => Click(bazdid, "SaveButton"));
            });
            Answering(DialogResult.Yes, () => Click(form, "SaveToolStripButton"));
        });
        Assert.Equal(new[] { "1 آسفالت کوچه 5000000 1403/02/01" }, Rows("select Id, Name, MabB, DateS from H_Table_Proje where code_dy=@p0", RegisteredVillage.CodeDy));
        Assert.Equal(new[] { "1 1 حسن کریمی 200000", "1 2 علی رضایی 300000" }, Rows("select IdP, Id, Name, Mab from H_Table_Proje_Afrad where code_dy=@p0 order by Id", RegisteredVillage.CodeDy));
        Assert.Equal(new[] { "1 1 1403/03/01 بازدید بخشدار" }, Rows("select IdP, Id, DateB, Mozo from H_Table_Proje_Bazdid where code_dy=@p0", RegisteredVillage.CodeDy));
    }
}

public partial class JobTests
{
    // Two council meetings through the new-meeting window; the meetings list shows them and opens one,
    // whose date is then changed.
    [Fact]
    public void MeetingsAreHeldAndListed()
    {
        InMain(main =>
        {
            foreach (var (date, title) in new[] { ("1403/04/01", "بودجه سال"), ("1403/05/01", "آسفالت معابر") })
                InDialog(() => Command(main, "buttonCommand66"), meeting =>
                {
                    Type(meeting, "DateJs", date);
                    Type(meeting, "OnvanJs", title);
                    Type(meeting, "Mahal", "دفتر دهیاری");
                    Answering(DialogResult.Yes, () => Click(meeting, "SaveToolStripButton"));
                });
            Command(main, "buttonCommand63");
            var list = Tab<Form_MS_JalaseA>(main);
            var grid = Field<Janus.Windows.GridEX.GridEX>(list, "Dg");
            Assert.Equal(new[] { "1403/04/01 بودجه سال", "1403/05/01 آسفالت معابر" },
                Enumerable.Range(0, grid.RowCount).Select(i => grid.GetRow(i).Cells[1].Value + " " + grid.GetRow(i).Cells[2].Value).ToArray());
            InDialog(() => DoubleClickRow(list, "Dg", 1), meeting =>
            {
                Assert.Equal("آسفالت معابر", Field<Control>(meeting, "OnvanJs").Text);
                // The meeting is put off: its date is changed and saved again.
                Type(meeting, "DateJs", "1403/05/15");
                Answering(DialogResult.Yes, () => Click(meeting, "SaveToolStripButton"));
            });
        });
        Assert.Equal(new[] { "1403/04/01 بودجه سال", "1403/05/15 آسفالت معابر" }, Rows("select DateJs, OnvanJs from H_Table_Jalase where code_dy=@p0 order by Id", RegisteredVillage.CodeDy));
    }
}

public partial class JobTests
{
    // A text to two residents reaches the SMS service on this machine, is recorded in the
    // vendor's database against the customer's credit (which the customer bought: the test sets it),
    // and the sent-SMS report lists it.
    [Fact]
    public void TextReachesResidentsAndIsReported()
    {
        string record = Path.GetTempFileName();
        using (var service = new SmsServiceStandIn.SmsService(8085, record))
        {
            SignIn();
            Vendor("insert into Table_Moshtariyan (Id, SoftName, SmsKharid) values (@p0, N'اطلاعات دهیاری و دبیرخانه', 10)", Fensaro.set_data.TIdkaB);
            InMain(main =>
            {
                People(main);
                Command(main, "buttonCommand55");
                var form = Tab<Frm_ER_SMS>(main);
                var grid = Field<Janus.Windows.GridEX.GridEX>(form, "Dg");
                Field<ComboBox>(form, "C1").SelectedIndex = 2;
                foreach (int i in new[] { 0, 1 }) grid.GetRow(i).Cells[3].Value = true;
                Type(form, "RSms", "جلسه شورا پنجشنبه");
                Assert.Contains("ارسال پیام انجام شد", Answering(DialogResult.Yes, () => Click(form, "LoadButton")));
                Command(main, "buttonCommand56");
                var riz = Tab<Frm_AR_SMS_Riz>(main);
                Assert.Equal(2, ((DataTable)Field<Janus.Windows.GridEX.GridEX>(riz, "Dg").DataSource).Rows.Count);
            });
        }
        Assert.Equal(new[] { "09120000001 جلسه شورا پنجشنبه لغو=11", "09120000003 جلسه شورا پنجشنبه لغو=11" },
            File.ReadAllLines(record).Select(l => string.Join(" ", l.Split('\t').Skip(2))).ToArray());
        Assert.Equal("2", Vendor("select Sms from Table_Moshtariyan").Rows[0][0].ToString());
    }

    static DataTable Vendor(string sql, params object[] args)
    {
        using (var c = new System.Data.SqlClient.SqlConnection(Company.Replace("FensaroCompany", "FENSARO_Dabirkhane")))
        {
            c.Open();
            var cmd = new System.Data.SqlClient.SqlCommand(sql, c);
            for (int i = 0; i < args.Length; i++) cmd.Parameters.AddWithValue("@p" + i, args[i]);
            var dt = new DataTable();
            using (var r = cmd.ExecuteReader()) dt.Load(r);
            return dt;
        }
    }
}

public partial class JobTests
{
    /// <summary>
    /// Two residents' issuing forms of one kind (ribbon "فرم های صدور پروانه"), each written in
    /// Word from its template and saved; gives the forms' window.
    /// </summary>
    static Frm_parvaneForm1 PermitPapers(Frm_main1 main, int kind)
    {
        Command(main, "buttonCommand59");
        var form = Tab<Frm_parvaneForm1>(main);
        Field<ComboBox>(form, "comboBox1").SelectedIndex = kind;
        foreach (var (name, family, code) in new[] { ("علی", "رضایی", "0499370899"), ("حسن", "کریمی", "0076543210") })
        {
            Type(form, "TName", name);
            Type(form, "TFamili", family);
            Type(form, "TCodeMeli", code);
            // Word opens the form's document, made from the template (no program here opens a .docx).
            try { Click(form, "buttonX2"); } catch (System.ComponentModel.Win32Exception) { }
            Answering(DialogResult.Yes, () => Click(form, "SaveToolStripButton"));
        }
        return form;
    }

    // Two land-ownership certificates (issuing forms) written in Word from their template and
    // stored with the document; the second one's document is opened again and printed to PDF.
    [Fact]
    public void PermitFormsAreStoredWithTheirDocument()
    {
        string pdf = Path.Combine(Bin, "Temporary", "MatnName", "1", "a3aa2.pdf");
        InMain(main =>
        {
            var form = PermitPapers(main, 2);
            var grid = Field<Janus.Windows.GridEX.GridEX>(form, "Dg");
            grid.Row = 1;
            foreach (int link in new[] { 4, 5 })
            {
                grid.CurrentColumn = grid.RootTable.Columns[link];
                Invoke(grid, "OnClick", EventArgs.Empty);
            }
            Assert.True(File.Exists(pdf));
        });
        var rows = Sql("select Id, NameShakhs, FamiliShakhs, CodeMeli, FileWord from H_Table_ParvaneForm where NameForm=N'گواهی مالکیت زمین' and Noe=0 and code_dy=@p0 order by Id", RegisteredVillage.CodeDy);
        Assert.Equal(new[] { "1 علی رضایی 0499370899", "2 حسن کریمی 0076543210" },
            rows.Rows.Cast<DataRow>().Select(r => r[0] + " " + r[1] + " " + r[2] + " " + r[3]).ToArray());
        foreach (DataRow r in rows.Rows)
            using (var docx = new System.IO.Compression.ZipArchive(new MemoryStream((byte[])r["FileWord"])))
            using (var xml = new StreamReader(docx.GetEntry("word/document.xml").Open()))
                Assert.Contains("گواهی مالکیت زمین", xml.ReadToEnd());
    }
}

public partial class JobTests
{
    /// <summary>
    /// Two building permits, once, through the permits list (ribbon "پروانه ساختمانی"): each
    /// for the owner of one of the two lands, picked from the land register; gives the list.
    /// </summary>
    static Frm_parvaneA Permits(Frm_main1 main)
    {
        Lands(main);
        Command(main, "buttonCommand49");
        var list = Tab<Frm_parvaneA>(main);
        if (Sql("select * from H_Table_Parvane where code_dy=@p0", RegisteredVillage.CodeDy).Rows.Count > 0) return list;
        foreach (var (number, land) in new[] { ("101", 0), ("102", 1) })
            InDialog(() => Click(list, "NewButton"), permit =>
            {
                Type(permit, "TNoeParvane", "احداث");
                Type(permit, "TShParvane", number);
                InDialog(() => Invoke(permit, "Owner_KeyDown", Field<Control>(permit, "NameMalek"), new KeyEventArgs(Keys.F1)), picker =>
                {
                    Field<Janus.Windows.GridEX.GridEX>(picker, "DgF1").Row = land;
                    Click(picker, "ToolStripButton1");
                });
                Answering(DialogResult.Yes, () => Click(permit, "SaveButton"));
            });
        return list;
    }

    // Two building permits from the permits list, each owner picked from the land register
    // (one land each); the list shows them, opens the second and prints its certificate.
    [Fact]
    public void BuildingPermitsAreIssuedForTheLandsOwner()
    {
        InMain(main =>
        {
            var list = Permits(main);
            var grid = Field<Janus.Windows.GridEX.GridEX>(list, "Dg");
            Assert.Equal(2, grid.RowCount);
            InDialog(() => DoubleClickRow(list, "Dg", 1), permit =>
            {
                Assert.Equal("102", Field<Control>(permit, "TShParvane").Text);
                InDialog(() => Click(permit, "PrintButton"), report =>
                {
                    var viewer = Field<CrystalDecisions.Windows.Forms.CrystalReportViewer>(report, "crystalReportViewer1");
                    var page = viewer.Controls.OfType<TabControl>().Single().TabPages.Cast<TabPage>().Single(p => p.Text == "H_Table_Parvane");
                    var row = ((DataTable)page.Controls.OfType<DataGridView>().Single().DataSource).Rows.Cast<DataRow>().Single();
                    Assert.Equal("102 حسن کریمی 0076543210", row["ShParvane"] + " " + row["nameMalek"] + " " + row["FamilMalek"] + " " + row["ShMeli"]);
                });
            });
        });
        Assert.Equal(new[] { "1 101 1 حسن کریمی", "2 102 2 حسن کریمی" },
            Rows("select Id, ShParvane, ZaminId, nameMalek, FamilMalek from H_Table_Parvane where code_dy=@p0 order by Id", RegisteredVillage.CodeDy));
    }
}

public partial class JobTests
{
    // The permit statistics count this year's permit requests and permits of the village; the
    // steps report lists each person's issuing forms with the permit issued to him.
    [Fact]
    public void PermitReportsCountRequestsAndPermits()
    {
        InMain(main =>
        {
            if (Sql("select * from H_Table_ParvaneForm where NameForm=N'تقاضای صدور پروانه روستایی' and code_dy=@p0", RegisteredVillage.CodeDy).Rows.Count == 0)
                PermitPapers(main, 1);
            Permits(main);
            Command(main, "buttonCommand60");
            var statistics = Tab<Frm_parvaneG1>(main);
            Click(statistics, "toolStripButton2");
            var village = ((DataTable)Field<Janus.Windows.GridEX.GridEX>(statistics, "Dg").DataSource).Rows.Cast<DataRow>().Single();
            Assert.Equal("دهیاری آزمون 2 2", village["name_dy"] + " " + village["a1"] + " " + village["a2"]);
            Command(main, "buttonCommand61");
            var steps = (DataTable)Field<Janus.Windows.GridEX.GridEX>(Tab<Frm_parvane>(main), "Dg").DataSource;
            Assert.Contains("0076543210 حسن کریمی تقاضای صدور پروانه روستایی 101", steps.Rows.Cast<DataRow>().Select(r => r["CodeMeli"] + " " + r["NameShakhs"] + " " + r["FamiliShakhs"] + " " + r["NameForm"] + " " + r["ShParvane"]));
        });
    }
}

public partial class JobTests
{
    // The village button of the ribbon opens the village list; the village chosen there (with its
    // fiscal year of this year) is the one the registers work on: the second village, then the first.
    [Fact]
    public void VillageIsChosenFromTheVillageList()
    {
        InMain(main =>
        {
            foreach (var (row, code, name) in new[] { (1, "01/01/01/01/02", "دهیاری دوم"), (0, RegisteredVillage.CodeDy, "دهیاری آزمون") })
            {
                InDialog(() => Command(main, "buttonCommand2"), villages =>
                {
                    var grid = Field<DataGridView>(villages, "DataGridView1");
                    grid.CurrentCell = grid.Rows[row].Cells[1];
                    Click(villages, "ToolStripButton11");
                });
                Assert.Equal(code + " " + name.Replace("ی", "ي") + " 1", ClsFunction.code_dy + " " + ClsFunction.Name_dy + " " + ClsFunction.IdSalmali);
            }
        });
    }
}

public partial class JobTests
{
    // The year button of the ribbon opens the village's fiscal years; the year chosen there is the
    // one the registers work on, and the ribbon shows it: next year, then this year again.
    [Fact]
    public void FiscalYearIsChosenFromTheYearList()
    {
        InMain(main =>
        {
            foreach (var (row, id) in new[] { (1, "2"), (0, "1") })
            {
                string name = Sql("select name from sal_mali where code=@p0 and code_dy='01'", id).Rows[0][0].ToString().Trim();
                InDialog(() => Command(main, "buttonCommand1"), years =>
                {
                    var grid = Field<DataGridView>(years, "DataGridView1");
                    grid.CurrentCell = grid.Rows[row].Cells[1];
                    Click(years, "ToolStripButton10");
                });
                Assert.Equal(id + " سال مالی :" + name, ClsFunction.IdSalmali + " " + ClsFunction.NameSalmali);
                Assert.Equal(ClsFunction.NameSalmali, Field<Janus.Windows.Ribbon.LabelCommand>(main, "labelCommand7").Text);
            }
        });
    }
}

public partial class JobTests
{
    // Two receipts of a resident's fence levy (his levy picked in the levy's list, its receipts
    // button), each paid into the village's bank account, which the ribbon's bank settings define
    // (a bank, then its account with the bank picked by F1); the receipts list shows both.
    [Fact]
    public void LevyReceiptsAreRecordedIntoTheVillagesAccount()
    {
        InMain(main =>
        {
            InDialog(() => Command(main, "buttonCommand58"), bank =>
            {
                Type(bank, "te1", "بانک ملی");
                Click(bank, "ButtonX1");
                InDialog(() => Invoke(Field<Control>(bank, "te2"), "OnKeyDown", new KeyEventArgs(Keys.F1)), banks =>
                {
                    var grid = Field<DataGridView>(banks, "DataGridView1");
                    grid.CurrentCell = grid.Rows[0].Cells[0];
                    Click(banks, "ToolStripButton1");
                });
                Type(bank, "te3", "0101234567");
                Assert.Empty(Answering(DialogResult.OK, () => Click(bank, "ButtonX2")));
            });
            var form = FenceLevies(main);
            var levies = Field<Janus.Windows.GridEX.GridEX>(form, "Dg");
            levies.Row = 0;
            Invoke(levies, "OnMouseDown", new MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0));
            Form receipts = null;
            InDialog(() => Click(form, "toolStripButton3"), f =>
            {
                receipts = f;
                foreach (var (date, amount, slip) in new[] { ("1403/02/01", "20000", "111"), ("1403/03/01", "40000", "222") })
                {
                    Type(f, "Tarikh", date);
                    Type(f, "Mablagh", amount);
                    InDialog(() => Invoke(Field<Control>(f, "Bank"), "OnKeyDown", new KeyEventArgs(Keys.F1)), picker =>
                    {
                        Field<Janus.Windows.GridEX.GridEX>(picker, "DgF1").Row = 0;
                        Click(picker, "ToolStripButton1");
                    });
                    Type(f, "ShomareFish", slip);
                    Answering(DialogResult.Yes, () => Click(f, "SaveButton"));
                }
                DataTable shown = (DataTable)Field<Janus.Windows.GridEX.GridEX>(f, "DgF1").DataSource;
                Assert.Equal(new[] { "1403/02/01 20000 111 بانک ملی - 0101234567", "1403/03/01 40000 222 بانک ملی - 0101234567" },
                    shown.Rows.Cast<DataRow>().Select(r => r["Tarikh"] + " " + Convert.ToInt64(r["Mablagh"]) + " " + r["ShomareFish"].ToString().Trim() + " " + r["name_k"].ToString().Trim()));
            });
        });
        Assert.Equal(new[] { "1 20000 111", "1 40000 222" },
            Rows("select IdAvarez, Mablagh, ShomareFish from Table_Avarez_Daryaft where code_dy=@p0 order by Id", RegisteredVillage.CodeDy));
    }
}

public partial class JobTests
{
    // The village's first and second signatories through the ribbon's 'امضاکنندگان', which opens
    // the settings on their tab; a second opening lists both.
    [Fact]
    public void SignatoriesAreSavedAndListedAgain()
    {
        string[] listed = null;
        InMain(main =>
        {
            InDialog(() => Command(main, "buttonCommand29"), settings =>
            {
                foreach (var (code, role, name) in new[] { ("1", "اول", "علی رضایی"), ("2", "دوم", "حسن کریمی") })
                {
                    Type(settings, "t1", code);
                    Field<ComboBox>(settings, "ComboBox3").Text = role;
                    Type(settings, "t2", "دهیار");
                    Type(settings, "t3", name);
                    Type(settings, "t4", "1403/01/01");
                    Type(settings, "t5", "1403/12/29");
                    Answering(DialogResult.Yes, () => Click(settings, "SaveToolStripButton"));
                }
            });
            InDialog(() => Command(main, "buttonCommand29"), settings =>
                listed = Field<DataGridView>(settings, "DataGridView2").Rows.Cast<DataGridViewRow>().Select(r => r.Cells[1].Value + " " + r.Cells[3].Value).ToArray());
        });
        Assert.Equal(new[] { "اول علی رضایی", "دوم حسن کریمی" }, listed);
        Assert.Equal(new[] { "1 اول 1403/01/01 1403/12/29", "2 دوم 1403/01/01 1403/12/29" },
            Rows("select code, amzakonade, date_as, date_ta from amzakonadegan where code_dy='01' and code_a='01' order by code"));
    }
}

public partial class JobTests
{
    /// <summary>
    /// Two saved levies of the individual levy window's permit tabs, as their Save writes them
    /// (Table_AR_MohasebeFardiParvane) for Hassan Karimi, once: 901 of tab 6 (its group, Co1_2, the
    /// third entry), 920 of tab 20 (land use, Co1_2, the fourth entry) with the areas of its two
    /// floor categories; the categories of the first and the fourth land use.
    /// </summary>
    static void PermitLevies()
    {
        if (Sql("select * from Table_AR_MohasebeFardiParvane where code_dy=@p0 and Id=901", RegisteredVillage.CodeDy).Rows.Count > 0) return;
        foreach (var (id, noe, co1) in new[] { (901, 6, 2), (920, 20, 3) })
            Sql("insert into Table_AR_MohasebeFardiParvane (code_dy, Id, Noe, Avarez, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, CoZavabet, ChSaken2, TMabkol2, TSharh2)" +
                " values (@p0, @p1, @p2, 99, 2, 1, 0, '', N'حسن کریمی', @p3, '1403/05/01', '1403/06/01', 0, 0, 0, N'عوارض پروانه')", RegisteredVillage.CodeDy, id, noe, co1);
        foreach (var (r, masahat) in new[] { (1, 120), (2, 80) })
            Sql("insert into Table_AR_MohasebeFardiParvaneM (code_dy, Id, R, NoeA, Masahat, MPRBazSh) values (@p0, 920, @p1, '20', @p2, 0)", RegisteredVillage.CodeDy, r, masahat);
        foreach (var (id, karbari, tabage) in new[] { (1, 0, "زیرزمین مسکونی"), (2, 0, "همکف مسکونی"), (3, 3, "زیرزمین اداری"), (4, 3, "همکف اداری") })
            Sql("insert into Table_ER_ZarayebParvaneQ (IdZ, Id, Karbari, Tabage, code_dy) values (90, @p1, @p2, @p3, @p0)", RegisteredVillage.CodeDy, id, karbari, tabage);
    }

    // A saved levy of tab 6 loaded by its id shows its group in tab 6's combo and leaves tab 7's alone.
    [Fact]
    public void ALoadedTab6LevyShowsItsGroupInItsOwnCombo()
    {
        InMain(main =>
        {
            PermitLevies();
            Command(main, "buttonCommand57");
            var form = Tab<Frm_AR_MohasebeFardi>(main);
            Field<ComboBox>(form, "Co1_6").SelectedIndex = 0;
            Field<ComboBox>(form, "Co1_7").SelectedIndex = 0;
            Type(form, "TId6", "");
            Type(form, "TId6", "901");
            Assert.Equal(2, Field<ComboBox>(form, "Co1_6").SelectedIndex);
            Assert.Equal(0, Field<ComboBox>(form, "Co1_7").SelectedIndex);
        });
    }

    // A saved levy of tab 20 loaded by its id, while another land use is chosen, shows its own
    // land use and its areas under that land use's floor categories.
    [Fact]
    public void ALoadedTab20LevyShowsItsLandUseAndItsCategories()
    {
        InMain(main =>
        {
            PermitLevies();
            Command(main, "buttonCommand57");
            var form = Tab<Frm_AR_MohasebeFardi>(main);
            Type(form, "TId20", "");
            Field<ComboBox>(form, "Co1_20").SelectedIndex = 0;
            Type(form, "TId20", "920");
            Assert.Equal(3, Field<ComboBox>(form, "Co1_20").SelectedIndex);
            Assert.Equal(new[] { "زیرزمین اداری 120", "همکف اداری 80" },
                Field<DataGridView>(form, "dataGridView5").Rows.Cast<DataGridViewRow>().Select(r => r.Cells[1].Value + " " + r.Cells[2].Value).ToArray());
        });
    }

    // A saved tab-6 levy and a saved tab-16 levy of Hassan Karimi (household 2, amount typed by
    // hand) loaded by their ids in a new window, edited and saved again without picking him again,
    // keep his household.
    [Fact]
    public void AReSavedTab6LevyKeepsItsHousehold()
    {
        InMain(main =>
        {
            Sql("delete from Table_AR_MohasebeFardiParvane where code_dy=@p0 and Id in (906, 917);" +
                "insert into Table_AR_MohasebeFardiParvane (code_dy, Id, Noe, Avarez, CodeKhanevar, IdShaksh, IdZamin, TShSabti, TNameShakhash2, Co1_2, TDate2, MohatPay, CoZavabet, ChSaken2, TMabAvarez2, TMabkol2, TSharh2)" +
                " values (@p0, 906, 6, 99, 2, 1, 0, '', N'حسن کریمی', 0, '1403/05/01', '1403/06/01', 0, 1, 0, 0, N'درب اضافی')," +
                " (@p0, 917, 17, 99, 2, 1, 0, '', N'حسن کریمی', 0, '1403/05/01', '1403/06/01', 0, 1, 0, 0, N'تابلو')", RegisteredVillage.CodeDy);
            Command(main, "buttonCommand57");
            var form = Tab<Frm_AR_MohasebeFardi>(main);
            Type(form, "TAvarez", "عوارض ایجاد درب اضافی");
            Field<Control>(form, "TAvarez").Tag = "99";
            Field<DevComponents.DotNetBar.TabControl>(form, "tabControl2").SelectedTabIndex = 5;
            Type(form, "TId6", "");
            Type(form, "TId6", "906");
            Answering(DialogResult.Yes, () => Click(form, "EditButton"));
            Type(form, "TSharh6", "درب اضافی مغازه");
            Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
            Field<DevComponents.DotNetBar.TabControl>(form, "tabControl2").SelectedTabIndex = 16;
            Type(form, "TId17", "");
            Type(form, "TId17", "917");
            Answering(DialogResult.Yes, () => Click(form, "EditButton"));
            Type(form, "TSharh17", "تابلو مغازه");
            Answering(DialogResult.Yes, () => Click(form, "SaveButton"));
        });
        Assert.Equal(new[] { "2 1 درب اضافی مغازه" }, Rows("select CodeKhanevar, IdShaksh, TSharh2 from Table_AR_MohasebeFardiParvane where code_dy=@p0 and Id=906", RegisteredVillage.CodeDy));
        Assert.Equal(new[] { "2 1 تابلو مغازه" }, Rows("select CodeKhanevar, IdShaksh, TSharh2 from Table_AR_MohasebeFardiParvane where code_dy=@p0 and Id=917", RegisteredVillage.CodeDy));
    }

    // In the ledger, a new description typed over a resident's fence levy, over his permit levy and
    // (with an apostrophe) over his opening balance is kept by each one's own record.
    [Fact]
    public void LedgerDescriptionsAreKeptByTheirOwnLevies()
    {
        InMain(main =>
        {
            PermitLevies();
            FenceLevies(main);
            OpeningBalances(main);
            // The two levies' descriptions as saved (an earlier run of this test typed over them).
            Sql("update Table_AR_MohasebeFardi set Sharh=N'عوارض حصار' where code_dy=@p0 and Id=1; update Table_AR_MohasebeFardiParvane set TSharh2=N'عوارض پروانه' where code_dy=@p0 and Id=901; update Table_AR_Avaledore set SharheDarftar1=N'' where code_dy=@p0 and Id=1", RegisteredVillage.CodeDy);
            Command(main, "buttonCommand4");
            var daftar = Tab<Frm_AR_Daftar>(main);
            TypeAndLeave(daftar, "TLastName", "کریمی");
            // The grid's layout (a blank placeholder in the form's resx) as the form's code reads
            // it: the id first, the running balance 7th, the description 8th, the kind 9th.
            var grid = Field<Janus.Windows.GridEX.GridEX>(daftar, "Dg");
            grid.DataSource = null;
            grid.RetrieveStructure();
            foreach (string member in new[] { "Id", "IdTartib", "Date1", "sharh1", "MablaghAvarez1", "MablaghDaryaft1", "sumMande", "Tozihat", "Noe", "shomare1", "mande" })
                grid.RootTable.Columns.Add(member).DataMember = member;
            Click(daftar, "LoadButton");
            foreach (var (id, noe, sharh) in new[] { ("1", "6", "حصار باغ"), ("901", "7", "پروانه انبار"), ("1", "1", "مانده سال 'قبل'") })
            {
                grid.Row = Enumerable.Range(0, grid.RowCount).Single(i => grid.GetRow(i).Cells["Id"].Value.ToString() == id && grid.GetRow(i).Cells["Noe"].Value.ToString() == noe);
                TypeCell(grid, 7, sharh);
            }
        });
        Assert.Equal(new[] { "حصار باغ" }, Rows("select Sharh from Table_AR_MohasebeFardi where code_dy=@p0 and Id=1", RegisteredVillage.CodeDy));
        Assert.Equal(new[] { "پروانه انبار" }, Rows("select TSharh2 from Table_AR_MohasebeFardiParvane where code_dy=@p0 and Id=901", RegisteredVillage.CodeDy));
        Assert.Equal(new[] { "مانده سال 'قبل'" }, Rows("select SharheDarftar1 from Table_AR_Avaledore where code_dy=@p0 and Id=1", RegisteredVillage.CodeDy));
    }
}
