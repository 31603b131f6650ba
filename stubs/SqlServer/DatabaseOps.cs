// Stands in for SQL Server's database-file operations (CREATE DATABASE [FOR ATTACH], sp_attach_db,
// ALTER DATABASE MODIFY NAME, DROP DATABASE, BACKUP and RESTORE as file copies, kept as backup sets
// in a backup file) and for its bulk load (INSERT BULK followed by the bulk-load token stream that
// SqlBulkCopy sends).
using System.Text;
using Microsoft.Data.Sqlite;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlStandIn;

public sealed partial class Engine
{
    string PathValue(ScalarExpression e) => e == null ? null : SqlType.ToText(Eval(e, SqlType.NVarCharMax));

    void DetachEverywhere(string canon)
    {
        var alias = canon.ToLowerInvariant();
        if (attached.Contains(alias))
        {
            if (TranCount > 0) throw new SqlError(3930, 16, "Cannot detach inside a transaction.");
            Server.Exec(Conn, $"DETACH DATABASE {Q(alias)}");
            attached.Remove(alias);
        }
    }

    // A backup file is a media set of backup sets, as on SQL Server: BACKUP appends a set to an
    // existing file (WITH INIT or FORMAT starts it anew) and RESTORE takes the set FILE = n names,
    // the first without it. The file is Media, then per set its database, type (1 full, 5
    // differential), finish time, length and the SQLite copy of the database. A plain SQLite file
    // (an .mdf the code attaches, or a backup from before) is one set.
    static readonly byte[] Media = Encoding.ASCII.GetBytes("SQL Server stand-in backup media\n");
    sealed record BackupSet(int Position, string Db, int Type, DateTime Finish, long Offset, long Length);

    static List<BackupSet> ReadMedia(string path, string raw)
    {
        var sets = new List<BackupSet>();
        try
        {
            using var f = File.OpenRead(path);
            var head = new byte[Media.Length];
            if (f.Read(head, 0, head.Length) == head.Length && head.AsSpan().SequenceEqual(Media))
            {
                using var r = new BinaryReader(f, Encoding.UTF8, true);
                while (f.Position < f.Length)
                {
                    var db = r.ReadString(); int type = r.ReadByte(); var finish = new DateTime(r.ReadInt64()); long len = r.ReadInt64();
                    if (f.Position + len > f.Length) throw new EndOfStreamException();
                    sets.Add(new BackupSet(sets.Count + 1, db, type, finish, f.Position, len));
                    f.Seek(len, SeekOrigin.Current);
                }
                return sets;
            }
        }
        catch (IOException) { sets = null; }
        if (sets == null || !Server.IsSqliteFile(path)) throw new SqlError(3241, 16, $"The media family on device '{raw}' is incorrectly formed. SQL Server cannot process this media family.");
        sets.Add(new BackupSet(1, Path.GetFileNameWithoutExtension(path), 1, File.GetLastWriteTime(path), 0, new FileInfo(path).Length));
        return sets;
    }

    static void WriteSet(BinaryWriter w, string db, int type, DateTime finish, string from, long offset, long length)
    {
        w.Write(db); w.Write((byte)type); w.Write(finish.Ticks); w.Write(length); w.Flush();
        using var src = File.OpenRead(from);
        src.Seek(offset, SeekOrigin.Begin);
        CopyBytes(src, w.BaseStream, length);
    }

    static void CopyBytes(Stream src, Stream dst, long length)
    {
        var buf = new byte[81920];
        for (long left = length; left > 0;)
        {
            int n = src.Read(buf, 0, (int)Math.Min(buf.Length, left));
            if (n <= 0) throw new EndOfStreamException();
            dst.Write(buf, 0, n); left -= n;
        }
    }

    void Backup(BackupDatabaseStatement bk)
    {
        var db = bk.DatabaseName.Value ?? SqlType.ToText(Eval(bk.DatabaseName.ValueExpression, SqlType.NVarCharMax));
        // No open transaction is checked for here, where SQL Server refuses BACKUP inside one with
        // error 3021.
        var canon = Srv.CanonicalName(db) ?? throw new SqlError(911, 16, $"Database '{db}' does not exist. Make sure that the name is entered correctly.");
        bool init = bk.Options.Any(o => o.OptionKind is BackupOptionKind.Init or BackupOptionKind.Format);
        // A differential is a full copy of the database marked type 5, where SQL Server keeps only
        // the changes since the last full backup.
        int type = bk.Options.Any(o => o.OptionKind == BackupOptionKind.Differential) ? 5 : 1;
        int position = 1;
        // Each device gets a whole backup set of its own, where SQL Server stripes one backup
        // across all the devices named.
        foreach (var dev in bk.Devices)
        {
            var raw = dev.PhysicalDevice != null ? PathValue(dev.PhysicalDevice) : dev.LogicalDevice?.Value;
            var path = Srv.MapPath(raw);
            if (!Directory.Exists(Path.GetDirectoryName(path)))
                throw new SqlError(3201, 16, $"Cannot open backup device '{raw}'. Operating system error 3(The system cannot find the path specified.).");
            var sets = !init && File.Exists(path) && new FileInfo(path).Length > 0 ? ReadMedia(path, raw) : new List<BackupSet>();
            position = sets.Count + 1;
            var tmp = path + ".tmp"; var media = path + ".media";
            if (File.Exists(tmp)) File.Delete(tmp);
            Srv.CopyDatabase(Srv.FileOf(canon), tmp);
            try
            {
                using (var o = File.Create(media))
                using (var w = new BinaryWriter(o, Encoding.UTF8))
                {
                    o.Write(Media);
                    foreach (var s in sets) WriteSet(w, s.Db, s.Type, s.Finish, path, s.Offset, s.Length);
                    WriteSet(w, canon, type, DateTime.Now, tmp, 0, new FileInfo(tmp).Length);
                }
                File.Move(media, path, true);
            }
            finally { File.Delete(tmp); if (File.Exists(media)) File.Delete(media); }
        }
        long pages = new FileInfo(Srv.FileOf(canon)).Length / 8192 + 1;
        // SQL Server also reports the log file's pages and adds the time taken and the rate to
        // message 3014.
        W.Message(false, 4035, 1, 0, $"Processed {pages} pages for database '{canon}', file '{canon}' on file {position}.");
        W.Message(false, 3014, 1, 0, $"BACKUP DATABASE successfully processed {pages} pages.");
        Done(0, 0, false);
    }

    void Restore(RestoreStatement rs)
    {
        // Only the first device is read, where SQL Server needs every device of a striped media
        // set.
        var raw = rs.Devices.Count > 0 ? (rs.Devices[0].PhysicalDevice != null ? PathValue(rs.Devices[0].PhysicalDevice) : rs.Devices[0].LogicalDevice?.Value) : null;
        var path = Srv.MapPath(raw);
        if (path == null || !File.Exists(path))
            throw new SqlError(3201, 16, $"Cannot open backup device '{raw}'. Operating system error 2(The system cannot find the file specified.).");
        var sets = ReadMedia(path, raw);
        int file = 1;
        foreach (var o in rs.Options)
            if (o is ScalarExpressionRestoreOption { OptionKind: RestoreOptionKind.File } fo) file = (int)SqlType.ToLong(Eval(fo.Value, SqlType.Int));
        var set = sets.FirstOrDefault(s => s.Position == file);
        // Five of SQL Server's many HEADERONLY columns, with BackupName always NULL; LABELONLY
        // gets these set rows too, where SQL Server describes the media instead.
        if (rs.Kind == RestoreStatementKind.HeaderOnly || rs.Kind == RestoreStatementKind.LabelOnly)
        {
            var cols = new List<Column> { new("BackupName", new SqlType("nvarchar", 128)), new("DatabaseName", new SqlType("nvarchar", 128)), new("BackupType", new SqlType("smallint")), new("Position", new SqlType("smallint")), new("BackupFinishDate", SqlType.DateTime) };
            SendQuery(string.Join(" UNION ALL ", sets.Select(s => $"SELECT NULL, {Lit(s.Db)}, {s.Type}, {s.Position}, {Lit(s.Finish.ToString(SqlType.DateFmt, Inv))}")), cols);
            return;
        }
        if (set == null) throw new SqlError(4038, 16, $"Cannot find file ID {file} on device '{raw}'.");
        // Seven of SQL Server's FILELISTONLY columns.
        if (rs.Kind == RestoreStatementKind.FileListOnly)
        {
            var cols = new List<Column> { new("LogicalName", new SqlType("nvarchar", 128)), new("PhysicalName", new SqlType("nvarchar", 260)), new("Type", new SqlType("char", 1)), new("FileGroupName", new SqlType("nvarchar", 128)), new("Size", new SqlType("numeric", 0, 20, 0)), new("MaxSize", new SqlType("numeric", 0, 20, 0)), new("FileId", SqlType.BigInt) };
            var phys = Srv.FileOf(set.Db) ?? Path.Combine(Srv.DataDir, set.Db + ".mdf");
            SendQuery($"SELECT {Lit(set.Db)}, {Lit(phys)}, 'D', 'PRIMARY', {set.Length}, 35184372080640, 1 UNION ALL SELECT {Lit(set.Db + "_log")}, {Lit(Path.ChangeExtension(phys, null) + "_log.ldf")}, 'L', NULL, 0, 2199023255552, 2", cols);
            return;
        }
        if (rs.Kind == RestoreStatementKind.VerifyOnly) { W.Message(false, 3262, 1, 0, $"The backup set on file {file} is valid."); Done(0, 0, false); return; }
        // RESTORE LOG ends here with nothing applied, unlike SQL Server.
        if (rs.Kind != RestoreStatementKind.Database) { Done(0, 0, false); return; }
        var db = rs.DatabaseName.Value ?? SqlType.ToText(Eval(rs.DatabaseName.ValueExpression, SqlType.NVarCharMax));
        var canon = Srv.CanonicalName(db);
        string target;
        if (canon != null) target = Srv.FileOf(canon);
        else
        {
            string move = null;
            // Only the first MOVE to a path not ending in .ldf counts, and its logical name is not
            // matched, where SQL Server moves each logical file named.
            foreach (var o in rs.Options)
                if (o is MoveRestoreOption mo && move == null)
                {
                    var p = PathValue(mo.OSFileName);
                    if (p != null && !p.EndsWith(".ldf", StringComparison.OrdinalIgnoreCase)) move = p;
                }
            target = move != null ? Srv.MapPath(move) : Path.Combine(Srv.DataDir, db + ".mdf");
            canon = db;
        }
        // The session's own database is refused only inside a transaction, and other sessions and
        // WITH REPLACE are not checked, where SQL Server raises 3102 whenever this session uses
        // the database, 3101 when others do, and may refuse to overwrite an existing database
        // without REPLACE.
        if (canon.Equals(Db, StringComparison.OrdinalIgnoreCase) && TranCount > 0)
            throw new SqlError(3102, 16, $"RESTORE cannot process database '{canon}' because it is in use by this session.");
        if (set.Offset == 0) Srv.CopyDatabase(path, target);
        else
        {
            // the set's copy of the database, taken out of the media into a file of its own
            var tmp = Path.Combine(Srv.DataDir, "__restore_" + Guid.NewGuid().ToString("N") + ".mdf");
            try
            {
                using (var o = File.Create(tmp))
                using (var src = File.OpenRead(path)) { src.Seek(set.Offset, SeekOrigin.Begin); CopyBytes(src, o, set.Length); }
                Srv.CopyDatabase(tmp, target);
            }
            finally { foreach (var f in new[] { tmp, tmp + "-wal", tmp + "-shm" }) if (File.Exists(f)) File.Delete(f); }
        }
        if (Srv.CanonicalName(canon) == null) Srv.Register(canon, target);
        Bump();
        long pages = set.Length / 8192 + 1;
        W.Message(false, 4035, 1, 0, $"Processed {pages} pages for database '{canon}', file '{canon}' on file {file}.");
        W.Message(false, 3014, 1, 0, $"RESTORE DATABASE successfully processed {pages} pages.");
        Done(0, 0, false);
    }

    void CreateDatabase(CreateDatabaseStatement cd)
    {
        var name = cd.DatabaseName.Value;
        if (Srv.CanonicalName(name) != null) throw new SqlError(1801, 16, $"Database '{name}' already exists. Choose a different database name.");
        string file = null;
        // Only the first FILENAME is used; sizes, growth and the log file are ignored and no .ldf
        // is made, where SQL Server creates every file declared.
        foreach (var fg in cd.FileGroups)
            foreach (var fd in fg.FileDeclarations)
                foreach (var opt in fd.Options)
                    if (opt is FileNameFileDeclarationOption fn && file == null) file = fn.OSFileName.Value;
        if (cd.AttachMode != AttachMode.None)
        {
            AttachDatabase(name, file);
            Done(0, 0, false);
            return;
        }
        var path = file != null ? Srv.MapPath(file) : Path.Combine(Srv.DataDir, name + ".mdf");
        if (!Directory.Exists(Path.GetDirectoryName(path)))
            throw new SqlError(5133, 16, $"Directory lookup for the file \"{file}\" failed with the operating system error 3(The system cannot find the path specified.).");
        // An existing empty file is taken over here; SQL Server refuses any file already there.
        if (File.Exists(path) && new FileInfo(path).Length > 0)
            throw new SqlError(5170, 16, $"Cannot create file '{file ?? path}' because it already exists. Change the file path or the file name, and retry the operation.");
        using (var c = Srv.Open(path)) { }
        Srv.Register(name, path);
        Bump();
        Done(0, 0, false);
    }

    public void CreateDatabaseFile(string name)
    {
        var path = Path.Combine(Srv.DataDir, name + ".mdf");
        using (var c = Srv.Open(path)) { }
        Srv.Register(name, path);
    }

    void AttachDatabase(string name, string file)
    {
        if (name == null || file == null) throw new SqlError(1802, 16, "CREATE DATABASE failed. Some file names listed could not be created.");
        if (Srv.CanonicalName(name) != null) throw new SqlError(1801, 16, $"Database '{name}' already exists. Choose a different database name.");
        var path = Srv.MapPath(file);
        if (!File.Exists(path)) throw new SqlError(5120, 16, $"Unable to open the physical file \"{file}\". Operating system error 2: \"2(The system cannot find the file specified.)\".");
        if (!Server.IsSqliteFile(path)) throw new SqlError(5172, 16, $"The header for file '{file}' is not a valid database file header. The FILE SIZE property is incorrect.");
        using (var c = Srv.Open(path)) { }
        Srv.Register(name, path);
        Bump();
    }

    void RenameDatabase(string from, string to)
    {
        var canon = Srv.CanonicalName(from) ?? throw new SqlError(911, 16, $"Database '{from}' does not exist. Make sure that the name is entered correctly.");
        // Other sessions are not checked, where SQL Server needs exclusive access and raises 5030
        // without it.
        if (Srv.CanonicalName(to) != null && !to.Equals(canon, StringComparison.OrdinalIgnoreCase)) throw new SqlError(1801, 16, $"Database '{to}' already exists. Choose a different database name.");
        DetachEverywhere(canon);
        var path = Srv.FileOf(canon);
        Srv.Unregister(canon);
        Srv.Register(to, path);
        if (canon.Equals(Db, StringComparison.OrdinalIgnoreCase)) Db = to;
        W.Message(false, 5021, 1, 0, $"The database name '{to}' has been set.");
        Bump();
        Done(0, 0, false);
    }

    void DropDatabase(string name, bool ifExists)
    {
        var canon = Srv.CanonicalName(name);
        if (canon == null) { if (ifExists) return; throw new SqlError(3701, 11, $"Cannot drop the database '{name}', because it does not exist or you do not have permission."); }
        if (canon.Equals(Db, StringComparison.OrdinalIgnoreCase)) throw new SqlError(3702, 16, $"Cannot drop database \"{canon}\" because it is currently in use.");
        // Only master is refused; SQL Server also refuses to drop tempdb, model and msdb.
        if (canon.Equals("master", StringComparison.OrdinalIgnoreCase)) throw new SqlError(3708, 16, "Cannot drop the database 'master' because it is a system database.");
        DetachEverywhere(canon);
        var path = Srv.FileOf(canon);
        Srv.Unregister(canon);
        foreach (var f in new[] { path, path + "-wal", path + "-shm" }) try { if (File.Exists(f)) File.Delete(f); } catch { }
        Bump();
        Done(0, 0, false);
    }

    // ------------------------------------------------------------ bulk load
    void InsertBulk(InsertBulkStatement ib)
    {
        var o = ResolveObject(ib.To);
        if (o.Kind != ObjKind.Table) throw new SqlError(208, 16, $"Invalid object name '{ObjText(ib.To)}'.");
        var cols = ib.ColumnDefinitions.Select(c => c.Column.ColumnIdentifier.Value).ToList();
        bool keep = true; // SqlBulkCopy itself leaves the identity column out unless KeepIdentity is set
        PendingBulk = (o.Table, cols, keep, ib.Options.Any(x => x.OptionKind == BulkInsertOptionKind.FireTriggers), ib.Options.Any(x => x.OptionKind == BulkInsertOptionKind.KeepNulls));
        Done(0, 0, false);
    }

    /// <summary>Reads the bulk-load stream (COLMETADATA, ROW..., DONE) and inserts the rows; a NULL
    /// sent for a column with a default takes the default unless KEEP_NULLS is set, as on SQL Server.</summary>
    public long BulkLoad(byte[] body)
    {
        if (PendingBulk == null) throw new SqlError(4804, 16, "While reading current row from host, a premature end-of-message was encountered--an incoming ROW or NBC token was not properly terminated.");
        var (t, names, keep, fire, keepNulls) = PendingBulk.Value;
        PendingBulk = null;
        var r = new BodyReader(body);
        var types = new List<BodyReader.WireType>();
        var colNames = new List<string>();
        long count = 0;
        bool own = TranCount == 0;
        if (own) Server.Exec(Conn, "BEGIN IMMEDIATE");
        var triggers = fire ? TriggersOn(t) : null; // SqlBulkCopy fires triggers only with FireTriggers, as on SQL Server
        long before = triggers == null ? 0 : MaxRowid(t);
        try
        {
            SqliteCommand ins = null;
            List<ColDef> defs = null;
            while (!r.End)
            {
                byte tok = r.B();
                if (tok == 0x81)
                {
                    int n = r.U16();
                    for (int i = 0; i < n; i++)
                    {
                        r.I32(); r.U16();
                        var w = r.ReadTypeInfo();
                        if (w.Code is 0x23 or 0x63 or 0x22) { int parts = r.B(); for (int k = 0; k < parts; k++) r.USVarChar(); }
                        types.Add(w);
                        colNames.Add(r.BVarChar());
                    }
                    defs = colNames.Select((cn, i) => t.Col(i < names.Count ? names[i] : cn) ?? t.Col(cn)).ToList();
                    var used = defs.Where(d => d != null && (keep || !d.Name.Equals(t.IdentityCol, StringComparison.OrdinalIgnoreCase))).ToList();
                    ins = Conn.CreateCommand();
                    ins.CommandText = $"INSERT INTO {t.Schema}.{Q(t.Name)} ({string.Join(", ", used.Select(d => Q(d.Name)))}) VALUES ({string.Join(", ", used.Select((d, i) => keepNulls || d.Default == null ? "@b" + i : $"coalesce(@b{i}, {d.Default})"))})";
                }
                else if (tok == 0xD1)
                {
                    var vals = types.Select(w => r.ReadValue(w, true)).ToList();
                    ins.Parameters.Clear();
                    int k = 0;
                    for (int i = 0; i < defs.Count; i++)
                    {
                        var d = defs[i];
                        if (d == null || (!keep && d.Name.Equals(t.IdentityCol, StringComparison.OrdinalIgnoreCase))) continue;
                        var v = d.Type.Coerce(d.Type.ToStore(vals[i]));
                        ins.Parameters.AddWithValue("@b" + k++, v ?? DBNull.Value);
                    }
                    try { ins.ExecuteNonQuery(); } catch (SqliteException ex) { throw Map(ex); }
                    count++;
                }
                else if (tok is 0xFD or 0xFE or 0xFF) break;
                else throw new SqlError(4804, 16, $"Unexpected token 0x{tok:X2} in the bulk-load stream.");
            }
            if (triggers != null) FireInsertTriggers(t, triggers, before);
            if (own) Server.Exec(Conn, "COMMIT");
        }
        catch
        {
            if (own) try { Server.Exec(Conn, "ROLLBACK"); } catch { }
            throw;
        }
        if (t.IdentityCol != null && count > 0)
        {
            var v = Server.Scalar(Conn, $"SELECT last FROM {t.Schema}.__identity WHERE tbl=@t", ("@t", t.Name));
            if (v != null) LastIdentity = System.Convert.ToDecimal(v);
        }
        return count;
    }
}
