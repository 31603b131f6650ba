// Stands in for one SQL Server client connection: PRELOGIN, LOGIN7 (any SQL login or integrated
// security), SQL batches, RPC (sp_executesql, prepared statements, procedures by name), transaction
// manager requests, bulk load, attention and connection reset, answered as SQL Server answers them.
using System.Net.Sockets;
using System.Text;

namespace SqlStandIn;

public sealed class Session
{
    readonly Server srv; readonly TcpClient client; readonly Stream net;
    readonly TokenWriter w = new();
    readonly Engine eng;
    string loginDb = "master";
    readonly Dictionary<int, (string decl, string stmt)> prepared = new();
    static int spidSeq = 50, handleSeq = 0;

    public Session(Server srv, TcpClient client)
    {
        this.srv = srv; this.client = client;
        client.NoDelay = true;
        net = client.GetStream();
        eng = new Engine(srv, Interlocked.Increment(ref spidSeq)) { W = w };
    }

    public void Run()
    {
        var reader = new PacketReader(net);
        try
        {
            while (true)
            {
                var msg = reader.ReadMessage();
                if (msg == null) break;
                byte type = reader.Type;
                if (type != 0x06 && (reader.Status & 0x08) != 0) Reset();
                switch (type)
                {
                    case 0x12: PreLogin(); break;
                    case 0x10: if (!Login(msg)) return; break;
                    case 0x01: Batch(msg); break;
                    case 0x03: Rpc(msg); break;
                    case 0x0E: Tm(msg); break;
                    case 0x07: Bulk(msg); break;
                    case 0x06: w.Done(0xFD, 0x20, 0, 0); w.Send(net); break;
                    default:
                        w.Message(true, 4002, 1, 16, "The incoming tabular data stream (TDS) protocol stream is incorrect.");
                        w.Done(0xFD, 0x02, 0, 0); w.Send(net); break;
                }
            }
        }
        catch (EndOfStreamException) { }
        catch (IOException) { }
        catch (Exception ex) { Console.Error.WriteLine($"[{eng.Spid}] session ended: {ex}"); }
        finally { eng.Dispose(); try { client.Close(); } catch { } }
    }

    void Reset()
    {
        try { if (eng.TranCount > 0) { eng.TranCount = 0; Server.Exec(eng.Conn, "ROLLBACK"); } } catch { }
        var old = eng.Db;
        try { eng.Open(loginDb); } catch (SqlError) { eng.Open("master"); } // renamed or dropped since login
        eng.Vars.Clear(); eng.FmtOnly = false; eng.NoCount = false; eng.PendingBulk = null; eng.LastIdentity = null;
        prepared.Clear();
        w.EnvChangeBytes(18, Array.Empty<byte>(), Array.Empty<byte>());
        if (old != eng.Db) w.EnvChange(1, eng.Db, old);
    }

    /// <summary>
    /// The reply is one fixed byte sequence whatever the client's PRELOGIN holds, unlike SQL
    /// Server, which answers the options the client sends.
    /// </summary>
    void PreLogin()
    {
        w.Bytes(new byte[] { 0x00, 0x00, 0x1A, 0x00, 0x06, 0x01, 0x00, 0x20, 0x00, 0x01, 0x02, 0x00, 0x21, 0x00, 0x01, 0x03, 0x00, 0x22, 0x00, 0x00, 0x04, 0x00, 0x22, 0x00, 0x01, 0xFF, 0x0C, 0x00, 0x07, 0xD0, 0x00, 0x00, 0x02, 0x00, 0x00 });
        w.Send(net);
    }

    static string Field(byte[] b, int at)
    {
        int off = b[at] | (b[at + 1] << 8), len = b[at + 2] | (b[at + 3] << 8);
        if (len == 0 || off + len * 2 > b.Length) return "";
        return Encoding.Unicode.GetString(b, off, len * 2);
    }

    /// <summary>
    /// Credentials are never checked here; the user name is only logged. SQL Server, by contrast,
    /// rejects a wrong login with error 18456.
    /// </summary>
    bool Login(byte[] b)
    {
        int packetSize = BitConverter.ToInt32(b, 8);
        var user = Field(b, 40);
        eng.AppName = Field(b, 48);
        var db = Field(b, 68);
        if (string.IsNullOrWhiteSpace(db)) db = "master";
        db = db.Trim();
        try { eng.Open(db); }
        catch (SqlError e)
        {
            w.Message(true, e.Number, 1, (byte)e.Class, e.Message);
            w.Done(0xFD, 0x02, 0, 0); w.Send(net);
            return false;
        }
        loginDb = eng.Db;
        if (srv.Verbose) Console.Error.WriteLine($"[{eng.Spid}] login user={user} db={eng.Db} app={eng.AppName}");
        w.EnvChange(1, eng.Db, "master");
        w.Message(false, 5701, 2, 0, $"Changed database context to '{eng.Db}'.");
        w.EnvChangeBytes(7, Tds.Collation, Array.Empty<byte>());
        w.EnvChange(2, "us_english", "");
        w.Message(false, 5703, 1, 0, "Changed language setting to us_english.");
        w.LoginAck();
        int ps = packetSize is >= 512 and <= 32767 ? packetSize : 4096;
        w.EnvChange(4, ps.ToString(), "4096");
        w.Done(0xFD, 0, 0, 0);
        w.Send(net);
        w.PacketSize = ps;
        return true;
    }

    static int SkipHeaders(byte[] b) => b.Length >= 4 ? BitConverter.ToInt32(b, 0) : 0;

    void Batch(byte[] b)
    {
        int p = SkipHeaders(b);
        if (p < 0 || p > b.Length) p = 0;
        var text = Encoding.Unicode.GetString(b, p, b.Length - p);
        if (srv.Verbose) Console.Error.WriteLine($"[{eng.Spid}] batch: {text}");
        eng.InProc = false; eng.ErrorsSent = false;
        bool err = false;
        try { eng.RunBatch(text); }
        catch (SqlError e) { err = true; w.Message(true, e.Number, (byte)e.State, (byte)e.Class, e.Message); if (srv.Verbose) Console.Error.WriteLine($"[{eng.Spid}] error {e.Number}: {e.Message}"); }
        catch (Exception e) when (e is not IOException) { err = true; w.Message(true, 50000, 1, 16, "Stand-in failure: " + e.Message); Console.Error.WriteLine(e); }
        w.Done(0xFD, err || eng.ErrorsSent ? 0x02 : 0, 0, 0);
        w.Send(net);
    }

    sealed class RpcParam { public string Name; public byte Status; public BodyReader.WireType W; public object Value; }

    void Rpc(byte[] b)
    {
        var r = new BodyReader(b, SkipHeaders(b));
        while (!r.End)
        {
            int nameLen = r.U16();
            string name = null; int procId = 0;
            if (nameLen == 0xFFFF) procId = r.U16(); else name = r.Uni(nameLen);
            r.U16(); // option flags
            var ps = new List<RpcParam>();
            while (!r.End && r.D[r.P] != 0x80 && r.D[r.P] != 0xFF)
            {
                var p = new RpcParam { Name = r.BVarChar(), Status = r.B() };
                p.W = r.ReadTypeInfo();
                p.Value = r.ReadValue(p.W);
                ps.Add(p);
            }
            RunRpc(name, procId, ps);
            if (!r.End) r.B();
        }
        w.Send(net);
    }

    static object Store(RpcParam p) => p.W.Type.ToStore(p.Value);

    void RunRpc(string name, int procId, List<RpcParam> ps)
    {
        eng.InProc = true; eng.ErrorsSent = false;
        var outputs = new List<(int ordinal, string name, SqlType type, object value)>();
        int ret = 0; bool err = false;
        try
        {
            switch (procId)
            {
                case 10: ExecSql(ps.Count > 0 ? SqlType.ToText(ps[0].Value) : "", ps.Count > 1 ? SqlType.ToText(ps[1].Value) : null, ps.Skip(2).ToList(), outputs, 2); break;
                case 11: case 13:
                    {
                        int h = Interlocked.Increment(ref handleSeq);
                        var decl = SqlType.ToText(ps[1].Value); var stmt = SqlType.ToText(ps[2].Value);
                        prepared[h] = (decl, stmt);
                        outputs.Add((0, ps[0].Name, SqlType.Int, h));
                        if (procId == 13) ExecSql(stmt, decl, ps.Skip(3).ToList(), outputs, 3);
                        break;
                    }
                case 12:
                    {
                        int h = (int)System.Convert.ToInt64(ps[0].Value);
                        if (!prepared.TryGetValue(h, out var pr)) throw new SqlError(8179, 16, $"Could not find prepared statement with handle {h}.");
                        ExecSql(pr.stmt, pr.decl, ps.Skip(1).ToList(), outputs, 1);
                        break;
                    }
                case 15: if (ps.Count > 0) prepared.Remove((int)System.Convert.ToInt64(ps[0].Value)); break;
                case 0:
                    {
                        var args = ps.Select(p => new Engine.Arg { Name = string.IsNullOrEmpty(p.Name) ? null : p.Name, Value = Store(p), Type = p.W.Type, Output = (p.Status & 1) != 0 }).ToList();
                        ret = eng.CallProcedure(name, args, false);
                        for (int i = 0; i < args.Count; i++)
                            if (args[i].Output) outputs.Add((i, ps[i].Name, ps[i].W.Type, args[i].Value));
                        break;
                    }
                default: throw new SqlError(2812, 16, $"Could not find stored procedure id {procId}.");
            }
        }
        catch (SqlError e) { err = true; w.Message(true, e.Number, (byte)e.State, (byte)e.Class, e.Message, name ?? ""); if (srv.Verbose) Console.Error.WriteLine($"[{eng.Spid}] error {e.Number}: {e.Message}"); }
        catch (ReturnSignal rs) { ret = rs.Value; }
        catch (Exception e) when (e is not IOException) { err = true; w.Message(true, 50000, 1, 16, "Stand-in failure: " + e.Message); Console.Error.WriteLine(e); }
        eng.InProc = false;
        w.ReturnStatus(ret);
        foreach (var o in outputs)
        {
            w.B(0xAC); w.U16(o.ordinal); w.BVarChar(o.name); w.B(1); w.I32(0); w.U16(1);
            var t = o.type.IsUnknown ? SqlType.NVarCharMax : o.type;
            if (t.IsString && t.Length > 0 && t.Length < 4000) t = new SqlType(t.Name, t.Name is "nvarchar" or "nchar" ? 4000 : 8000);
            w.TypeInfo(t, true);
            object v;
            try { v = t.ToClr(o.value is int i ? (long)i : o.value); } catch { v = null; }
            w.Value(t, true, v);
        }
        w.Done(0xFE, err || eng.ErrorsSent ? 0x02 : 0, 0, 0);
    }

    void ExecSql(string stmt, string decl, List<RpcParam> values, List<(int, string, SqlType, object)> outputs, int firstOrdinal)
    {
        var declared = Engine.ParseParamDecl(decl);
        var vars = new Dictionary<string, Var>(StringComparer.OrdinalIgnoreCase);
        for (int i = 0; i < values.Count; i++)
        {
            var p = values[i];
            var n = string.IsNullOrEmpty(p.Name) ? (i < declared.Count ? declared[i].name : "@p" + i) : p.Name;
            var dt = declared.FirstOrDefault(d => d.name.Equals(n, StringComparison.OrdinalIgnoreCase)).type ?? p.W.Type;
            vars[n] = new Var(dt, Store(p));
        }
        foreach (var d in declared) if (!vars.ContainsKey(d.name)) vars[d.name] = new Var(d.type, null);
        var saved = eng.Vars; eng.Vars = vars;
        try { eng.RunBatch(stmt ?? ""); }
        finally
        {
            eng.Vars = saved;
            for (int i = 0; i < values.Count; i++)
                if ((values[i].Status & 1) != 0 && vars.TryGetValue(values[i].Name, out var v))
                    outputs.Add((i + firstOrdinal, values[i].Name, values[i].W.Type, v.Value));
        }
    }

    /// <summary>
    /// Only begin, commit and rollback requests act. Any other transaction manager request, such as
    /// a save point, gets a plain DONE and changes nothing, unlike SQL Server, which carries it
    /// out.
    /// </summary>
    void Tm(byte[] b)
    {
        var r = new BodyReader(b, SkipHeaders(b));
        int req = r.U16();
        eng.InProc = false;
        try
        {
            switch (req)
            {
                case 5: eng.BeginTran(); break;
                case 7: if (eng.TranCount > 0) { eng.TranCount = 1; eng.CommitTran(); } break;
                case 8: if (eng.TranCount > 0) eng.RollbackTran(); break;
                default: break;
            }
            w.Done(0xFD, 0, 0, 0);
        }
        catch (SqlError e) { w.Message(true, e.Number, 1, (byte)e.Class, e.Message); w.Done(0xFD, 0x02, 0, 0); }
        w.Send(net);
    }

    void Bulk(byte[] b)
    {
        eng.InProc = false;
        try
        {
            long n = eng.BulkLoad(b);
            w.Done(0xFD, 0x10, 0, n);
        }
        catch (SqlError e) { w.Message(true, e.Number, 1, (byte)e.Class, e.Message); w.Done(0xFD, 0x02, 0, 0); }
        w.Send(net);
    }
}
