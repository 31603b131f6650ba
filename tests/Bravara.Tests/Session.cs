using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Bravara;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

/// <summary>
/// What Fensaro's sign-in leaves once its licence check has passed, Fensaro's main window with its
/// village button, and the user's hand: buttons, ribbon commands and answers to message boxes.
/// </summary>
static class Session
{
    public const string Company = "server=127.0.0.1; database=FensaroCompany ;user id =fensaro ; password= ";
    /// <summary>The program folder (bin/), where the other parts and the program's files are.</summary>
    public static readonly string Bin;

    static Session()
    {
        string dir = AppDomain.CurrentDomain.BaseDirectory;
        while (dir != null && !File.Exists(Path.Combine(dir, "build.sh"))) dir = Path.GetDirectoryName(dir);
        Bin = Path.Combine(dir ?? ".", "bin");
        AppDomain.CurrentDomain.AssemblyResolve += (s, e) =>
        {
            string name = new AssemblyName(e.Name).Name;
            foreach (string ext in new[] { ".exe", ".dll" })
                if (File.Exists(Path.Combine(Bin, name + ext))) return Assembly.LoadFrom(Path.Combine(Bin, name + ext));
            return null;
        };
    }

    /// <summary>
    /// Fensaro's sign-in (Frm_vorod, and the main window's Shown): the program runs in its folder;
    /// the system and company connections, the server, today's date, the user, the customer id the
    /// install carries (shercat.TIdk); the licence check has set the village module's flag.
    /// </summary>
    public static void SignIn(string user = "1") { SignInFensaro(user); }

    static bool started;

    // Apart, so that Fensaro is loaded after the resolver is in place.
    static void SignInFensaro(string user)
    {
        // Fensaro's start (My.MyApplication): the grids' binding under Mono (004_fensaro/src/GridBinding.vb).
        if (!started) fensaro.GridBinding.Install();
        started = true;
        Environment.CurrentDirectory = Bin;
        Fensaro.set_data.ServerName = "127.0.0.1";
        if (Fensaro.set_data.con_Sys.State != ConnectionState.Open)
        {
            Fensaro.set_data.con_Sys.ConnectionString = "server=127.0.0.1; database=Fensaro_Sys ;user id =fensaro ; password= ";
            Fensaro.set_data.con_Sys.Open();
        }
        Fensaro.set_data.constring = Company;
        if (Fensaro.set_data.con.State != ConnectionState.Open)
        {
            Fensaro.set_data.con.ConnectionString = Company;
            Fensaro.set_data.con.Open();
        }
        Fensaro.set_data.date_roze = Fensaro.MiladiToShamsi.tabdil(DateTime.Now.Year, DateTime.Now.Month, DateTime.Now.Day);
        Fensaro.set_data.IdKarbar = user;
        Fensaro.set_data.code_karbar = int.Parse(user);
        Fensaro.set_data.name_karbar = "مدیر سیستم";
        Fensaro.modPublic.user_name = user;
        Fensaro.modPublic.dRemoteDate = DateTime.Now;
        Fensaro.set_narmafzar.system_InfoDeh = true;
        Fensaro.set_data.TIdkaB = "1";
        FensaroForm("Frm_vorod").Controls.Find("t1", true)[0].Text = user;
    }

    /// <summary>Fensaro's own default instance of a form (My.Forms).</summary>
    static Form FensaroForm(string name)
    {
        Type my = typeof(Fensaro.set_data).Assembly.GetType("Fensaro.My.MyProject");
        object forms = my.GetProperty("Forms", BindingFlags.Static | BindingFlags.NonPublic | BindingFlags.Public).GetValue(null);
        return (Form)forms.GetType().GetProperty(name).GetValue(forms);
    }

    /// <summary>
    /// Presses the village button of Fensaro's main window (BtnModiriatDeh), which opens Bravara's
    /// main window for the company's registered village and this year; runs the job in it, then
    /// closes it (its tabs first).
    /// </summary>
    static string lastUser;

    public static void InMain(Action<Frm_main1> job, string user = "1")
    {
        SignIn(user);
        // Another user signs in to a program started anew: the main window reads the user as it loads.
        if (user != lastUser) Classfrm.SForm_main1 = new Frm_main1();
        lastUser = user;
        Form fensaro = FensaroForm("Fensaro_Frm_main");
        Frm_main1 main = Classfrm.SForm_main1;
        Exception failed = null;
        bool ran = false;
        Timer watch = null;
        var timer = new Timer { Interval = 100 };
        timer.Tick += (s, e) =>
        {
            if (!main.Visible || ran) return;
            ran = true;
            timer.Stop();
            try { job(main); }
            catch (Exception ex) { failed = ex; }
            finally
            {
                Answering(DialogResult.OK, () =>
                {
                    for (int i = main.uiTab1.TabPages.Count - 1; i >= 0; i--)
                    {
                        main.uiTab1.SelectedTab = main.uiTab1.TabPages[i];
                        Invoke(main, "uiTab1_ClosingTab", main.uiTab1, new Janus.Windows.UI.Tab.TabCancelEventArgs(main.uiTab1.TabPages[i]));
                    }
                    main.Close();
                });
                // A window that refuses to close (unsaved data) is hidden after a while, and the test fails.
                int ticks = 0;
                watch = new Timer { Interval = 200 };
                watch.Tick += (o, a) =>
                {
                    if (main.Visible && ++ticks < 15) return;
                    watch.Stop();
                    if (main.Visible)
                    {
                        failed = failed ?? new Exception("Bravara's main window did not close");
                        main.Hide();
                    }
                };
                watch.Start();
            }
        };
        timer.Start();
        Invoke(fensaro, "ButtonX9_Click", null, EventArgs.Empty);
        timer.Dispose();
        watch?.Dispose();
        Assert.True(ran, "Bravara's main window did not open");
        if (failed != null) throw new Exception(failed.Message, failed);
    }

    /// <summary>Presses a ribbon command of the main window.</summary>
    public static void Command(Frm_main1 main, string name)
    {
        var command = Field<Janus.Windows.Ribbon.CommandBase>(main, name);
        foreach (FieldInfo f in typeof(Frm_main1).GetFields(BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public))
            if (f.GetValue(main) is Janus.Windows.Ribbon.RibbonGroup g && g.Commands.Contains(command))
                Assert.True(g.Visible && command.Visible, name + " is not shown");
        command.PerformClick();
        Application.DoEvents();
    }

    /// <summary>The form of the selected tab.</summary>
    public static T Tab<T>(Frm_main1 main) where T : Form
    {
        return (T)main.uiTab1.SelectedTab.Tag;
    }

    /// <summary>
    /// Runs a step as the user does, answering each message box it shows with the answer (as the
    /// user would); gives the texts the boxes showed.
    /// </summary>
    public static List<string> Answering(DialogResult answer, Action job)
    {
        var seen = new List<string>();
        var t = new Timer { Interval = 150 };
        t.Tick += (s, e) =>
        {
            foreach (Form f in Application.OpenForms.Cast<Form>().ToList())
                if (f.Modal && f.GetType().FullName.Contains("MessageBox"))
                {
                    FieldInfo text = f.GetType().GetField("msgbox_text", BindingFlags.Instance | BindingFlags.NonPublic);
                    seen.Add(text == null ? f.Text : (string)text.GetValue(f));
                    f.DialogResult = answer;
                }
        };
        t.Start();
        try { job(); }
        finally { t.Stop(); t.Dispose(); }
        return seen;
    }

    /// <summary>Shows a dialog's step: runs job while the first new modal window (not a message box) is open, then closes it.</summary>
    public static void InDialog(Action open, Action<Form> job)
    {
        var before = Application.OpenForms.Cast<Form>().ToList();
        Exception failed = null;
        bool ran = false;
        var t = new Timer { Interval = 100 };
        t.Tick += (s, e) =>
        {
            Form f = Application.OpenForms.Cast<Form>().FirstOrDefault(x => x.Modal && x.Visible && !before.Contains(x) && !x.GetType().FullName.Contains("MessageBox"));
            if (f == null || ran) return;
            ran = true;
            t.Stop();
            try { job(f); }
            catch (Exception ex) { failed = ex; }
            finally { if (f.Visible) f.Close(); }
        };
        t.Start();
        try { open(); }
        finally { t.Stop(); t.Dispose(); }
        Assert.True(ran, "no window opened");
        if (failed != null) throw new Exception(failed.Message, failed);
    }

    /// <summary>Calls a form's routine (private ones too), as its button, key or event does.</summary>
    public static object Invoke(object target, string name, params object[] args)
    {
        MethodInfo m = target.GetType().GetMethod(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public);
        try { return m.Invoke(target, m.GetParameters().Length == 0 ? null : args); }
        catch (TargetInvocationException ex) { throw ex.InnerException; }
    }

    /// <summary>Presses a button or menu item of a form (its Click handlers run).</summary>
    public static void Click(object target, string name)
    {
        object c = Field<object>(target, name);
        Assert.True(c is ToolStripItem ? ((ToolStripItem)c).Enabled : ((Control)c).Enabled, name + " is not enabled");
        if (c is ToolStripItem item) item.PerformClick();
        else if (c is Button b) Invoke(b, "OnClick", EventArgs.Empty);
        else Invoke(c, "OnClick", EventArgs.Empty);
        Application.DoEvents();
    }

    /// <summary>Picks a row of a grid of a form and double-clicks it.</summary>
    public static void DoubleClickRow(object target, string grid, int row)
    {
        var g = Field<Janus.Windows.GridEX.GridEX>(target, grid);
        g.Row = row;
        Invoke(g, "OnDoubleClick", EventArgs.Empty);
        Application.DoEvents();
    }

    /// <summary>Leaves a box of a form after typing in it (its Leave handlers run).</summary>
    public static void TypeAndLeave(object target, string name, string text)
    {
        Control c = Field<Control>(target, name);
        c.Text = text;
        Invoke(c, "OnLeave", EventArgs.Empty);
    }

    /// <summary>Types a text into a box of a form.</summary>
    public static void Type(object target, string name, string text)
    {
        Field<Control>(target, name).Text = text;
    }

    /// <summary>A control or field of a form by its name.</summary>
    public static T Field<T>(object target, string name)
    {
        for (Type t = target.GetType(); t != null; t = t.BaseType)
        {
            FieldInfo f = t.GetField(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public | BindingFlags.DeclaredOnly);
            if (f != null) return (T)f.GetValue(target);
            PropertyInfo p = t.GetProperty(name, BindingFlags.Instance | BindingFlags.NonPublic | BindingFlags.Public | BindingFlags.DeclaredOnly);
            if (p != null) return (T)p.GetValue(target);
        }
        throw new MissingMemberException(target.GetType().Name, name);
    }

    /// <summary>Runs parameterised SQL (@p0, @p1, ...) on the company database; gives its rows.</summary>
    public static DataTable Sql(string text, params object[] values)
    {
        using (var c = new SqlConnection(Company))
        {
            c.Open();
            var cmd = new SqlCommand(text, c);
            for (int i = 0; i < values.Length; i++) cmd.Parameters.AddWithValue("@p" + i, values[i]);
            var dt = new DataTable();
            using (var r = cmd.ExecuteReader()) dt.Load(r);
            return dt;
        }
    }
}
