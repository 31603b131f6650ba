// Stands in for the SQL Server service (and the SQL Browser service for named instances): listens
// for TDS on 127.0.0.1:1433, answers SQL Browser requests on UDP 1434, and at start creates each
// database that has a script in the repository's db/ folder and does not exist yet.
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;

namespace SqlStandIn;

public static class Program
{
    public static int Main(string[] args)
    {
        string data = Environment.GetEnvironmentVariable("SQLSTANDIN_DATA") ?? "data";
        string scripts = null; int port = 1433;
        for (int i = 0; i < args.Length - 1; i++)
        {
            if (args[i] == "--data") data = args[++i];
            else if (args[i] == "--scripts") scripts = args[++i];
            else if (args[i] == "--port") port = int.Parse(args[++i]);
        }
        var srv = new Server(data);
        int mk = Array.IndexOf(args, "--make-file");
        if (mk >= 0 && mk + 2 < args.Length) return MakeFile(srv, args[mk + 1], args[mk + 2]);
        if (scripts != null && Directory.Exists(scripts)) RunScripts(srv, scripts);

        var addrs = new List<IPAddress> { IPAddress.Loopback };
        try
        {
            foreach (var a in Dns.GetHostAddresses(Dns.GetHostName()))
                if (a.AddressFamily == AddressFamily.InterNetwork && !IPAddress.IsLoopback(a) && !addrs.Contains(a)) addrs.Add(a);
        }
        catch { }
        foreach (var a in addrs)
        {
            var l = new TcpListener(a, port);
            l.Start();
            new Thread(() => Accept(srv, l)) { IsBackground = true }.Start();
            try { var u = new UdpClient(new IPEndPoint(a, 1434)); new Thread(() => Browser(u, port)) { IsBackground = true }.Start(); }
            catch (Exception ex) { Console.Error.WriteLine("SQL Browser (UDP 1434) not started: " + ex.Message); }
        }
        Console.Error.WriteLine($"SQL Server stand-in listening on {string.Join(", ", addrs)}:{port}, data in {srv.DataDir}");
        var stop = new ManualResetEventSlim();
        AppDomain.CurrentDomain.ProcessExit += (_, _) => stop.Set();
        Console.CancelKeyPress += (_, e) => { e.Cancel = true; stop.Set(); };
        stop.Wait();
        return 0;
    }

    static void Accept(Server srv, TcpListener l)
    {
        while (true)
        {
            try
            {
                var c = l.AcceptTcpClient();
                new Thread(() => new Session(srv, c).Run()) { IsBackground = true }.Start();
            }
            catch (Exception ex) { Console.Error.WriteLine("accept: " + ex.Message); Thread.Sleep(100); }
        }
    }

    /// <summary>SQL Server Resolution Protocol: tells a client which TCP port an instance listens on.</summary>
    static void Browser(UdpClient u, int port)
    {
        while (true)
        {
            IPEndPoint from = null;
            byte[] req;
            try { req = u.Receive(ref from); } catch { continue; }
            if (req.Length == 0 || req[0] is not (0x02 or 0x03 or 0x04)) continue;
            string inst = "SQLEXPRESS";
            if (req[0] == 0x04 && req.Length > 1) inst = Encoding.ASCII.GetString(req, 1, req.Length - 1).TrimEnd('\0').ToUpperInvariant();
            var text = $"ServerName;{Environment.MachineName};InstanceName;{inst};IsClustered;No;Version;12.0.2000.8;tcp;{port};;";
            var body = Encoding.ASCII.GetBytes(text);
            var resp = new byte[3 + body.Length];
            resp[0] = 0x05; resp[1] = (byte)body.Length; resp[2] = (byte)(body.Length >> 8);
            body.CopyTo(resp, 3);
            try { u.Send(resp, resp.Length, from); } catch { }
        }
    }

    static readonly Regex Go = new(@"^\s*GO\s*(--.*)?$", RegexOptions.IgnoreCase | RegexOptions.Multiline);

    /// <summary>Creates each database db/NAME.sql describes, when it does not exist yet; then runs again
    /// the batches that failed (a view may name a database whose script comes later), while any succeeds.</summary>
    static void RunScripts(Server srv, string dir)
    {
        srv.ScriptsDir = dir;
        var failed = new List<(string name, string file, string batch)>();
        foreach (var file in ScriptOrder(dir))
        {
            var name = Path.GetFileNameWithoutExtension(file);
            if (srv.CanonicalName(name) != null) continue;
            using var eng = new Engine(srv, 1) { W = new TokenWriter() };
            eng.Open("master");
            eng.CreateDatabaseFile(name);
            failed.AddRange(RunScript(eng, name, file).Select(b => (name, file, b)));
        }
        while (failed.Count > 0)
        {
            var still = new List<(string, string, string)>();
            foreach (var g in failed.GroupBy(f => (f.name, f.file)))
            {
                using var eng = new Engine(srv, 1) { W = new TokenWriter() };
                still.AddRange(RunScript(eng, g.Key.name, g.Key.file, g.Select(f => f.batch).ToList()).Select(b => (g.Key.name, g.Key.file, b)));
            }
            if (still.Count == failed.Count) break;
            failed = still;
        }
    }

    /// <summary>The scripts in name order, except that a script naming another script's database
    /// (`NAME.dbo.x`, as a view of CalriRoRAD names CalriRoRADSys's tables) comes after that script.</summary>
    static List<string> ScriptOrder(string dir)
    {
        var files = Directory.GetFiles(dir, "*.sql").OrderBy(f => f, StringComparer.Ordinal).ToList();
        var order = new List<string>();
        var seen = new HashSet<string>();
        void Visit(string f)
        {
            if (!seen.Add(f)) return;
            var text = ReadScript(f);
            foreach (var other in files)
            {
                var n = Path.GetFileNameWithoutExtension(other);
                if (other != f && Regex.IsMatch(text, @"(?<![\w\]])\[?" + Regex.Escape(n) + @"\]?\s*\.\s*\[?dbo\b", RegexOptions.IgnoreCase)) Visit(other);
            }
            order.Add(f);
        }
        foreach (var f in files) Visit(f);
        return order;
    }

    /// <summary>Creates database NAME (e.g. a company database's attachments database `&lt;company&gt;Image`)
    /// from the script whose name NAME ends with after a database that exists (db/FensaroCompanyImage.sql
    /// for `XImage`), when a client asks for NAME and it does not exist.</summary>
    public static bool CreateOnDemand(Server srv, string name)
    {
        if (srv.ScriptsDir == null || string.IsNullOrEmpty(name)) return false;
        lock (srv.ScriptsDir)
        {
            if (srv.CanonicalName(name) != null) return true;
            const string suffix = "Image";
            if (!name.EndsWith(suffix, StringComparison.OrdinalIgnoreCase) || srv.CanonicalName(name.Substring(0, name.Length - suffix.Length)) == null) return false;
            var file = Path.Combine(srv.ScriptsDir, "FensaroCompany" + suffix + ".sql");
            if (!File.Exists(file)) return false;
            using var eng = new Engine(srv, 1) { W = new TokenWriter() };
            eng.Open("master");
            eng.CreateDatabaseFile(name);
            RunScript(eng, name, file);
            return true;
        }
    }

    /// <summary>--make-file SCRIPT OUT: writes the database file a T-SQL script describes (the kind of
    /// file CREATE DATABASE .. FOR ATTACH and sp_attach_db take), then exits.</summary>
    static int MakeFile(Server srv, string script, string outPath)
    {
        outPath = Path.GetFullPath(outPath);
        Directory.CreateDirectory(Path.GetDirectoryName(outPath));
        foreach (var f in new[] { outPath, outPath + "-wal", outPath + "-shm" }) if (File.Exists(f)) File.Delete(f);
        var name = "__make_" + Guid.NewGuid().ToString("N");
        using (var c = srv.Open(outPath)) { }
        srv.Register(name, outPath);
        try
        {
            using var eng = new Engine(srv, 1) { W = new TokenWriter() };
            eng.Open(name);
            return RunScript(eng, Path.GetFileNameWithoutExtension(script), script).Count == 0 ? 0 : 1;
        }
        finally { srv.Unregister(name); }
    }

    /// <summary>A script's text, with each SQLCMD line ":r OTHER.sql" replaced by that script (beside it).</summary>
    static string ReadScript(string file) =>
        Regex.Replace(File.ReadAllText(file), @"^:r\s+(\S+)\s*$",
            m => File.ReadAllText(Path.Combine(Path.GetDirectoryName(file), m.Groups[1].Value)), RegexOptions.Multiline);

    /// <summary>Runs a script's batches (or the given ones of it) in database NAME; returns those that failed.</summary>
    static List<string> RunScript(Engine eng, string name, string file, List<string> only = null)
    {
        {
            eng.Open(eng.Srv.CanonicalName(name) ?? eng.Db);
            int ok = 0; var failed = new List<string>();
            foreach (var batch in only ?? Go.Split(ReadScript(file)).Where(b => !string.IsNullOrWhiteSpace(b) && !Go.IsMatch(b)).ToList())
            {
                try { eng.RunBatch(batch); ok++; }
                catch (SqlError e) { failed.Add(batch); Console.Error.WriteLine($"{Path.GetFileName(file)}: error {e.Number}: {e.Message}\n  in: {batch.Trim().Split('\n')[0]}"); }
                catch (Exception e) { failed.Add(batch); Console.Error.WriteLine($"{Path.GetFileName(file)}: {e.Message}\n  in: {batch.Trim().Split('\n')[0]}"); }
                eng.W.Buf.SetLength(0);
            }
            Console.Error.WriteLine(only == null ? $"database {name} created from {Path.GetFileName(file)}: {ok} batches ran, {failed.Count} failed"
                : $"database {name}: {ok} of the {only.Count} batches that failed ran on retry");
            return failed;
        }
    }
}
