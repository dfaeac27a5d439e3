// SQL Server stand-in (not the real server): the databases (one SQLite file each in the data folder)
// and the session that runs each parsed T-SQL statement on them and writes the TDS reply.
using System.Text.RegularExpressions;
using Microsoft.Data.Sqlite;
using Microsoft.SqlServer.TransactSql.ScriptDom;

namespace SqlServerStandIn;

/// <summary>The data folder: master, the company list database and each company database.</summary>
sealed class Catalog
{
    public const string ServerName = "STANDIN";
    public const string AdminDatabase = "CompacWAdmin";
    public readonly string Folder;
    // The one SQL login, when the stand-in is started with --user and --password; else any login is taken.
    public string User, Password;
    // The login's date order (its default language's): mdy as us_english, dmy as Español.
    public string DateFormat = "mdy";
    readonly object _lock = new();

    public Catalog(string folder) { Folder = folder; }

    public string PathOf(string name) => Path.Combine(Folder, name + ".db");

    public IEnumerable<string> Names() =>
        Directory.GetFiles(Folder, "*.db").Select(f => Path.GetFileNameWithoutExtension(f)).OrderBy(n => n, StringComparer.OrdinalIgnoreCase);

    public string Find(string name) => Names().FirstOrDefault(n => n.Equals(name, StringComparison.OrdinalIgnoreCase));

    /// <summary>Makes master and the host's company list database when the folder lacks them; true
    /// when it made the company list database.</summary>
    public bool Prepare()
    {
        Directory.CreateDirectory(Folder);
        // The master made here is an empty SQLite file with no tables, where SQL Server's master
        // holds the system catalog.
        if (Find("master") == null) Create("master", null);
        if (Find(AdminDatabase) != null) return false;
        Create(AdminDatabase, "CompacWAdmin.sql");
        return true;
    }

    /// <summary>A new database file; its tables come from the schema file, run as T-SQL.</summary>
    public void Create(string name, string schemaFile)
    {
        if (name.Length == 0 || name.StartsWith(".") || name.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 || name.IndexOfAny(new[] { '\\', '/', ':', '"' }) >= 0)
            throw new TsqlException(5105, $"A file activation error occurred. The database name '{name}' cannot be a file name of the stand-in's data folder.");
        lock (_lock)
        {
            if (Find(name) != null)
                throw new TsqlException(1801, $"Database '{name}' already exists. Choose a different database name.");
            using (var c = new SqliteConnection($"Data Source={PathOf(name)};Pooling=False"))
            {
                c.Open();
                using var cmd = c.CreateCommand();
                cmd.CommandText = "PRAGMA journal_mode=WAL";
                cmd.ExecuteNonQuery();
            }
            if (schemaFile == null) return;
            using var e = new Engine(this, name);
            var t = new TokenWriter();
            e.Run(File.ReadAllText(Path.Combine(AppContext.BaseDirectory, schemaFile)), null, t, false);
            if (t.HasError) throw new TsqlException(5170, $"Cannot create the tables of database '{name}' from {schemaFile}.");
        }
    }

    public void Drop(string name)
    {
        string found = Find(name) ?? throw new TsqlException(3701, $"Cannot drop the database '{name}', because it does not exist or you do not have permission.");
        if (found.Equals("master", StringComparison.OrdinalIgnoreCase))
            throw new TsqlException(3708, "Cannot drop the database 'master' because it is a system database.");
        SqliteConnection.ClearAllPools();
        foreach (var suffix in new[] { "", "-wal", "-shm" })
            if (File.Exists(PathOf(found) + suffix)) File.Delete(PathOf(found) + suffix);
    }
}

/// <summary>A session's state: its current database, SET options and variables.</summary>
sealed class Engine : IDisposable
{
    readonly Catalog _catalog;
    readonly string _loginDatabase;
    public string Database { get; private set; }
    public SqliteConnection Connection { get; private set; }
    public readonly HashSet<string> Attached = new(StringComparer.OrdinalIgnoreCase);
    bool _noCount;
    string _dateFormat;
    Dictionary<string, (object Value, string Type)> _vars;
    TokenWriter _t;
    bool _inProc;

    public Engine(Catalog catalog, string database)
    {
        _catalog = catalog; _loginDatabase = database; _dateFormat = catalog.DateFormat;
        Open(database);
    }

    public Catalog Catalog => _catalog;

    void Open(string database)
    {
        Connection?.Dispose();
        Attached.Clear();
        Connection = new SqliteConnection($"Data Source={_catalog.PathOf(database)};Mode=ReadWrite;Pooling=False;Default Timeout=30");
        Connection.Open();
        Functions.Register(Connection, () => _dateFormat);
        Database = database;
    }

    /// <summary>The reset a pooled connection asks for: back to the login database and options.</summary>
    public void Reset()
    {
        if (!Database.Equals(_loginDatabase, StringComparison.OrdinalIgnoreCase)) Open(_loginDatabase);
        // When the database is unchanged the SQLite connection is kept, so temp tables survive
        // this reset, while SQL Server's connection reset drops the session's temp tables.
        _noCount = false; _dateFormat = _catalog.DateFormat;
    }

    public void Dispose() => Connection?.Dispose();

    /// <summary>Parses and runs a batch (or sp_executesql's statement) and writes its reply tokens.</summary>
    public void Run(string sql, Dictionary<string, (object, string)> parameters, TokenWriter t, bool inProc)
    {
        _t = t; _inProc = inProc;
        _vars = parameters != null ? new(parameters, StringComparer.OrdinalIgnoreCase) : new(StringComparer.OrdinalIgnoreCase);
        string procDatabase = Database;
        var parser = new TSql170Parser(true);
        var fragment = parser.Parse(new StringReader(sql), out IList<ParseError> errors);
        bool failed = false;
        if (errors.Count > 0)
        {
            var e = errors[0];
            // Every parse error is reported as error 102, with the text of the first error only,
            // while SQL Server reports each error under its own number.
            t.Message(true, 102, 1, 15, e.Message, Catalog.ServerName, e.Line);
            failed = true;
        }
        else
        {
            var script = (TSqlScript)fragment;
            try
            {
                // GO separates batches for client tools; the server itself does not know it.
                if (script.ScriptTokenStream.Any(k => k.TokenType == TSqlTokenType.Go))
                    throw new TsqlException(102, "Incorrect syntax near 'GO'.", 15);
                // Any error stops the rest of the batch here, and statements already run stay
                // done. SQL Server goes on after errors that end only their own statement, such as
                // a key violation.
                foreach (var batch in script.Batches)
                    foreach (var st in batch.Statements)
                        Execute(st, script.ScriptTokenStream);
            }
            catch (TsqlException ex)
            {
                t.Message(true, ex.Number, 1, ex.Class, ex.Message, Catalog.ServerName, 1);
                failed = true;
            }
            catch (SqliteException ex)
            {
                var m = Map(ex, sql);
                t.Message(true, m.Number, 1, m.Class, m.Message, Catalog.ServerName, 1);
                failed = true;
            }
            catch (Exception ex) when (ex is not IOException)
            {
                Console.Error.WriteLine(ex);
                t.Message(true, 50000, 1, 16, "The SQL Server stand-in could not run this statement: " + ex.Message, Catalog.ServerName, 1);
                failed = true;
            }
        }
        if (inProc)
        {
            if (failed) t.DoneToken(TokenWriter.DoneInProc, TokenWriter.DoneError | TokenWriter.DoneMore, 0, 0);
            if (!Database.Equals(procDatabase, StringComparison.OrdinalIgnoreCase)) UseDatabase(procDatabase);
            t.Return(failed ? -6 : 0);
            t.DoneToken(TokenWriter.DoneProc, (ushort)(failed ? TokenWriter.DoneError : 0), 0, 0);
        }
        else
        {
            t.DoneToken(TokenWriter.Done, (ushort)(failed ? TokenWriter.DoneError : 0), 0, 0);
        }
    }

    void Done(ushort curCmd, long rows, bool counted)
    {
        ushort status = (ushort)(TokenWriter.DoneMore | (counted && !_noCount ? TokenWriter.DoneCount : 0));
        _t.DoneToken(_inProc ? TokenWriter.DoneInProc : TokenWriter.Done, status, curCmd, rows);
    }

    void UseDatabase(string name)
    {
        string found = _catalog.Find(name) ?? throw new TsqlException(911, $"Database '{name}' does not exist. Make sure that the name is entered correctly.");
        string old = Database;
        Open(found);
        _t.EnvChangeText(1, found, old);
        _t.Message(false, 5701, 1, 0, $"Changed database context to '{found}'.", Catalog.ServerName, 1);
    }

    void Execute(TSqlStatement st, IList<TSqlParserToken> tokens)
    {
        var tr = new Translator(this, tokens, _vars);
        switch (st)
        {
            case UseStatement u:
                UseDatabase(u.DatabaseName.Value);
                Done(0, 0, false);
                return;
            case PredicateSetStatement ps:
                // The session options are SQL Server's defaults and stay so; ANSI_PADDING OFF, which
                // script generators add after a CREATE TABLE, is taken without effect.
                if (ps.Options.HasFlag(SetOptions.NoCount)) _noCount = ps.IsOn;
                else if (ps.Options == SetOptions.AnsiPadding) { }
                else if (!ps.IsOn || (ps.Options & ~(SetOptions.AnsiNulls | SetOptions.QuotedIdentifier | SetOptions.AnsiWarnings | SetOptions.ConcatNullYieldsNull)) != 0)
                    throw new TsqlException(40000, $"This SET option is not supported by the SQL Server stand-in.");
                Done(0, 0, false);
                return;
            case SetCommandStatement gs:
                foreach (var c in gs.Commands)
                {
                    if (c is GeneralSetCommand g && g.CommandType == GeneralSetCommandType.DateFormat)
                    {
                        string f = (g.Parameter as StringLiteral)?.Value ?? tr.Text(g.Parameter).Trim('\'');
                        if (!Regex.IsMatch(f, "^(mdy|dmy|ymd|ydm|myd|dym)$", RegexOptions.IgnoreCase))
                            throw new TsqlException(2741, $"SET DATEFORMAT date order '{f}' is invalid.");
                        _dateFormat = f.ToLowerInvariant();
                    }
                    else throw new TsqlException(40000, "This SET option is not supported by the SQL Server stand-in.");
                }
                Done(0, 0, false);
                return;
            case CreateDatabaseStatement cd:
                // The new database gets the tables of Empresa.sql at once, while in SQL Server a
                // new database starts as a copy of model, with no user tables.
                _catalog.Create(cd.DatabaseName.Value, "Empresa.sql");
                Done(0, 0, false);
                return;
            case DropDatabaseStatement dd:
                foreach (var d in dd.Databases)
                {
                    if (dd.IsIfExists && _catalog.Find(d.Value) == null) continue;
                    // This checks only this session's own database, while SQL Server also refuses
                    // to drop a database that other sessions are using.
                    if (Database.Equals(d.Value, StringComparison.OrdinalIgnoreCase))
                        throw new TsqlException(3702, $"Cannot drop database \"{d.Value}\" because it is currently in use.");
                    _catalog.Drop(d.Value);
                }
                Done(0, 0, false);
                return;
            case DeclareVariableStatement dv:
                foreach (var d in dv.Declarations)
                {
                    string type = tr.TypeText(d.DataType);
                    object v = d.Value == null ? null : Scalar(tr.Expression(d.Value), tr);
                    _vars[d.VariableName.Value] = (v == null ? null : Functions.Convert(type, v, 0, false, false, _dateFormat), type);
                }
                Done(0, 0, false);
                return;
            case SetVariableStatement sv:
            {
                if (!_vars.TryGetValue(sv.Variable.Name, out var cur))
                    throw new TsqlException(137, $"Must declare the scalar variable \"{sv.Variable.Name}\".");
                object v = Scalar(tr.Expression(sv.Expression), tr);
                _vars[sv.Variable.Name] = (Functions.Null(v) ? null : Functions.Convert(cur.Type, v, 0, false, false, _dateFormat), cur.Type);
                Done(0, 0, false);
                return;
            }
            case IfStatement ifs:
            {
                object v = Scalar("CASE WHEN " + tr.Condition(ifs) + " THEN 1 ELSE 0 END", tr);
                var next = Convert.ToInt64(v) == 1 ? ifs.ThenStatement : ifs.ElseStatement;
                if (next != null) Execute(next, tokens);
                return;
            }
            case BeginEndBlockStatement be:
                foreach (var s in be.StatementList.Statements) Execute(s, tokens);
                return;
            case PrintStatement pr:
                _t.Message(false, 0, 1, 0, Convert.ToString(Scalar(tr.Expression(pr.Expression), tr)) ?? "", Catalog.ServerName, 1);
                Done(0, 0, false);
                return;
            case SelectStatement sel:
            {
                if (sel.Into != null)
                {
                    long n = NonQuery(tr.SelectInto(sel), tr);
                    Done(0xC1, n, true);
                    return;
                }
                string sql = tr.Sql(sel);
                Query(sql, tr, tr.Hints(sel.QueryExpression));
                return;
            }
            case InsertStatement:
                Done(0xC3, NonQuery(tr.Sql(st), tr), true);
                return;
            case UpdateStatement:
                Done(0xC5, NonQuery(tr.Sql(st), tr), true);
                return;
            case DeleteStatement:
                Done(0xC4, NonQuery(tr.Sql(st), tr), true);
                return;
            case CreateTableStatement ct:
                NonQuery(tr.CreateTable(ct), tr);
                Done(0, 0, false);
                return;
            case AlterTableAddTableElementStatement:
            case AlterTableDropTableElementStatement:
            {
                var steps = st is AlterTableAddTableElementStatement at ? tr.AlterTableAdd(at) : tr.AlterTableDrop((AlterTableDropTableElementStatement)st);
                NonQuery("SAVEPOINT alter_table", tr);
                try { foreach (var sql in steps) NonQuery(sql, tr); }
                catch { NonQuery("ROLLBACK TO alter_table", tr); NonQuery("RELEASE alter_table", tr); throw; }
                NonQuery("RELEASE alter_table", tr);
                Done(0, 0, false);
                return;
            }
            case CreateIndexStatement ci:
                NonQuery(tr.CreateIndex(ci), tr);
                Done(0, 0, false);
                return;
            case DropTableStatement dt:
                foreach (var o in dt.Objects)
                {
                    if (!TableExists(o.BaseIdentifier.Value, o.DatabaseIdentifier?.Value))
                    {
                        if (dt.IsIfExists) continue;
                        throw new TsqlException(3701, $"Cannot drop the table '{o.BaseIdentifier.Value}', because it does not exist or you do not have permission.");
                    }
                    NonQuery("DROP TABLE " + tr.TableName(o), tr);
                }
                Done(0, 0, false);
                return;
            case ExecuteStatement ex:
            {
                string proc = ex.ExecuteSpecification.ExecutableEntity is ExecutableProcedureReference pr && pr.ProcedureReference?.ProcedureReference?.Name is SchemaObjectName pn
                    ? pn.BaseIdentifier.Value : tr.Text(ex.ExecuteSpecification.ExecutableEntity);
                // Every EXEC fails here as a missing procedure, since no stored procedure is ever
                // run, unlike SQL Server.
                throw new TsqlException(2812, $"Could not find stored procedure '{proc}'.");
            }
            case DbccStatement db when db.Command == DbccCommand.CheckIdent:
            {
                var m = Regex.Match(tr.Text(db), @"\(\s*N?'?\[?([^\]',\s]+)\]?'?\s*(?:,\s*reseed\s*(?:,\s*(-?\d+))?)?\s*\)", RegexOptions.IgnoreCase);
                if (!m.Success) throw new TsqlException(40000, "This form of DBCC CHECKIDENT is not supported by the SQL Server stand-in.");
                string table = m.Groups[1].Value.Split('.').Last();
                if (!TableExists(table, null)) throw new TsqlException(2501, $"Cannot find a table or object with the name \"{table}\". Check the system catalog.");
                var cols = Columns(table, null);
                if (!cols.Any(c => c.Identity)) throw new TsqlException(7997, $"'{table}' does not contain an identity column.");
                using (var cmd = Connection.CreateCommand())
                {
                    cmd.CommandText = "SELECT seq FROM sqlite_sequence WHERE name = $t COLLATE NOCASE";
                    cmd.Parameters.AddWithValue("$t", table);
                    object cur = cmd.ExecuteScalar();
                    // Without a reseed value, SQL Server corrects a current identity that is below
                    // the column's largest value, while here the value is only reported. The
                    // sequence row keeps the last value given, so the next insert gets one more
                    // than the reseed value or the largest key. SQL Server gives the reseed value
                    // itself to a table that never had rows.
                    if (m.Groups[2].Success)
                    {
                        cmd.CommandText = "DELETE FROM sqlite_sequence WHERE name = $t COLLATE NOCASE; INSERT INTO sqlite_sequence (name, seq) VALUES ($t, $v)";
                        cmd.Parameters.AddWithValue("$v", long.Parse(m.Groups[2].Value));
                        cmd.ExecuteNonQuery();
                    }
                    _t.Message(false, 2559, 1, 0, $"Checking identity information: current identity value '{(cur is DBNull || cur == null ? "NULL" : cur)}'.", Catalog.ServerName, 1);
                }
                _t.Message(false, 2528, 1, 0, "DBCC execution completed. If DBCC printed error messages, contact your system administrator.", Catalog.ServerName, 1);
                Done(0, 0, false);
                return;
            }
            default:
                throw new TsqlException(40000, $"The statement {st.GetType().Name.Replace("Statement", "").ToUpperInvariant()} is not supported by the SQL Server stand-in.");
        }
    }

    /// <summary>A table's CREATE statement and those of its indexes.</summary>
    public (string Sql, List<string> Indexes) TableSql(string table)
    {
        using var cmd = Connection.CreateCommand();
        cmd.CommandText = "SELECT type, sql FROM sqlite_master WHERE tbl_name = $t COLLATE NOCASE AND sql IS NOT NULL ORDER BY type DESC";
        cmd.Parameters.AddWithValue("$t", table);
        string sql = null; var indexes = new List<string>();
        using (var rd = cmd.ExecuteReader())
            while (rd.Read())
                if (rd.GetString(0) == "table") sql = rd.GetString(1); else indexes.Add(rd.GetString(1));
        if (sql == null) throw new TsqlException(4902, $"Cannot find the object \"{table}\" because it does not exist or you do not have permissions.");
        return (sql, indexes);
    }

    public bool TableExists(string table, string database)
    {
        // Names that begin with # are looked up in this connection's temp schema, ## names too,
        // while SQL Server shares ## tables among all sessions.
        string schema = database == null || database.Equals(Database, StringComparison.OrdinalIgnoreCase) ? (table.StartsWith("#") ? "temp" : "main") : Attach(database);
        using var cmd = Connection.CreateCommand();
        cmd.CommandText = $"SELECT count(*) FROM \"{schema}\".sqlite_master WHERE type IN ('table','view') AND name = $n COLLATE NOCASE";
        cmd.Parameters.AddWithValue("$n", table);
        return Convert.ToInt64(cmd.ExecuteScalar()) > 0;
    }

    /// <summary>Another database named in a three-part name, attached under its own name.</summary>
    public string Attach(string database)
    {
        string found = _catalog.Find(database) ?? throw new TsqlException(911, $"Database '{database}' does not exist. Make sure that the name is entered correctly.");
        if (found.Equals(Database, StringComparison.OrdinalIgnoreCase)) return "main";
        if (Attached.Add(found))
        {
            using var cmd = Connection.CreateCommand();
            cmd.CommandText = "ATTACH DATABASE $p AS \"" + found + "\"";
            cmd.Parameters.AddWithValue("$p", _catalog.PathOf(found));
            cmd.ExecuteNonQuery();
        }
        return found;
    }

    /// <summary>Column name to declared type, in table order, for a table of this or another database.</summary>
    public List<(string Name, string Type, bool Identity)> Columns(string table, string database)
    {
        var r = new List<(string, string, bool)>();
        string schema = database == null || database.Equals(Database, StringComparison.OrdinalIgnoreCase) ? (table.StartsWith("#") ? "temp" : "main") : Attach(database);
        using var cmd = Connection.CreateCommand();
        cmd.CommandText = $"SELECT name, type, pk, (SELECT sql FROM \"{schema}\".sqlite_master WHERE name = $t COLLATE NOCASE) FROM pragma_table_info($t, '{schema}')";
        cmd.Parameters.AddWithValue("$t", table);
        using var rd = cmd.ExecuteReader();
        while (rd.Read())
        {
            string sql = rd.IsDBNull(3) ? "" : rd.GetString(3);
            bool identity = rd.GetInt64(2) == 1 && sql.Contains("AUTOINCREMENT", StringComparison.OrdinalIgnoreCase) && Regex.IsMatch(sql, "\"" + Regex.Escape(rd.GetString(0)) + "\" INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase);
            r.Add((rd.GetString(0), rd.GetString(1).ToLowerInvariant(), identity));
        }
        return r;
    }

    SqliteCommand Command(string sql, Translator tr)
    {
        var cmd = Connection.CreateCommand();
        cmd.CommandText = sql;
        foreach (var name in tr.Variables)
        {
            if (!_vars.TryGetValue(name, out var v))
                throw new TsqlException(137, $"Must declare the scalar variable \"{name}\".");
            cmd.Parameters.AddWithValue(name, v.Value ?? DBNull.Value);
        }
        return cmd;
    }

    public static TsqlException Map(SqliteException ex, string sql)
    {
        var t = TsqlException.Decode(ex.Message);
        if (t != null) return t;
        string m = ex.Message;
        if (!Regex.IsMatch(m, "no such (table|column)")) Console.Error.WriteLine($"SQLite: {m}\n    {sql}");
        Match g;
        if ((g = Regex.Match(m, @"no such table: (?:[\w#]+\.)?([^'\s]+)")).Success) return new TsqlException(208, $"Invalid object name '{g.Groups[1].Value}'.");
        if ((g = Regex.Match(m, @"no such column: ([^'\s]+)")).Success) return new TsqlException(207, $"Invalid column name '{g.Groups[1].Value.Split('.').Last().Trim('\"')}'.");
        if ((g = Regex.Match(m, @"duplicate column name: (\w+)")).Success) return new TsqlException(2705, $"Column names in each table must be unique. Column name '{g.Groups[1].Value}' is specified more than once.");
        if ((g = Regex.Match(m, @"ambiguous column name: (?:\w+\.)?(\w+)")).Success) return new TsqlException(209, $"Ambiguous column name '{g.Groups[1].Value}'.");
        if ((g = Regex.Match(m, @"table ""?([^""\s]+)""? already exists")).Success) return new TsqlException(2714, $"There is already an object named '{g.Groups[1].Value}' in the database.");
        // Every UNIQUE failure becomes a PRIMARY KEY violation, 2627, while SQL Server gives 2601
        // for a duplicate in a unique index.
        if ((g = Regex.Match(m, @"UNIQUE constraint failed: (\w+)\.")).Success) return new TsqlException(2627, $"Violation of PRIMARY KEY constraint. Cannot insert duplicate key in object 'dbo.{g.Groups[1].Value}'.", 14);
        if ((g = Regex.Match(m, @"NOT NULL constraint failed: (\w+)\.(\w+)")).Success) return new TsqlException(515, $"Cannot insert the value NULL into column '{g.Groups[2].Value}', table 'dbo.{g.Groups[1].Value}'; column does not allow nulls.");
        if (Regex.IsMatch(m, "CHECK constraint failed")) return new TsqlException(547, "The statement conflicted with a CHECK constraint.");
        if (Regex.IsMatch(m, @"has \d+ columns but \d+ values were supplied|\d+ values for \d+ columns")) return new TsqlException(213, "Column name or number of supplied values does not match table definition.");
        if ((g = Regex.Match(m, @"no such function: (\w+)")).Success) return new TsqlException(195, $"'{g.Groups[1].Value}' is not a recognized built-in function name.");
        if ((g = Regex.Match(m, @"near ""([^""]*)"": syntax error")).Success) return new TsqlException(102, $"Incorrect syntax near '{g.Groups[1].Value}'.", 15);
        if (m.Contains("database is locked")) return new TsqlException(1222, "Lock request time out period exceeded.");
        return new TsqlException(50000, m.Replace("SQLite Error", "Error"));
    }

    long NonQuery(string sql, Translator tr)
    {
        try
        {
            using var cmd = Command(sql, tr);
            return cmd.ExecuteNonQuery();
        }
        catch (SqliteException ex) { throw Map(ex, sql); }
    }

    object Scalar(string expression, Translator tr)
    {
        try
        {
            using var cmd = Command("SELECT " + expression, tr);
            var v = cmd.ExecuteScalar();
            return v is DBNull ? null : v;
        }
        catch (SqliteException ex) { throw Map(ex, expression); }
    }

    /// <summary>Runs a query and writes COLMETADATA, the rows and DONE.</summary>
    void Query(string sql, Translator tr, List<(string Name, string Type)> hints)
    {
        var rows = new List<object[]>();
        var cols = new List<Column>();
        List<string> declared = null;
        try
        {
            using var cmd = Command(sql, tr);
            using var rd = cmd.ExecuteReader();
            for (int i = 0; i < rd.FieldCount; i++)
                cols.Add(new Column { Name = hints != null && hints.Count == rd.FieldCount && hints[i].Name != null ? hints[i].Name : rd.GetName(i) });
            if (hints == null || hints.Count != rd.FieldCount || hints.Any(h => h.Type == null)) declared = DeclaredTypes(rd, this);
            while (rd.Read())
            {
                var row = new object[rd.FieldCount];
                rd.GetValues(row);
                rows.Add(row);
            }
        }
        catch (SqliteException ex) { throw Map(ex, sql); }
        for (int i = 0; i < cols.Count; i++)
        {
            string type = hints != null && hints.Count == cols.Count && hints[i].Type != null ? hints[i].Type : declared?[i];
            Describe(cols[i], type, rows.Select(r => r[i]));
            foreach (var r in rows) r[i] = Value(cols[i], r[i]);
        }
        _t.Metadata(cols);
        foreach (var r in rows) _t.RowValues(cols, r);
        Done(0xC1, rows.Count, true);
    }

    /// <summary>Each column's declared type, or null for an expression.</summary>
    static List<string> DeclaredTypes(SqliteDataReader rd, Engine e)
    {
        var r = Enumerable.Repeat<string>(null, rd.FieldCount).ToList();
        try
        {
            foreach (System.Data.DataRow row in rd.GetSchemaTable().Rows)
            {
                int i = Convert.ToInt32(row["ColumnOrdinal"]);
                if (row["BaseColumnName"] is string bc && bc != "" && row["DataTypeName"] is string dt && dt != "")
                {
                    dt = dt.ToLowerInvariant();
                    // the reader leaves out a decimal's precision and scale
                    if ((dt == "decimal" || dt == "numeric") && row["BaseTableName"] is string bt)
                        dt = e.Columns(bt, null).FirstOrDefault(c => c.Name.Equals(bc, StringComparison.OrdinalIgnoreCase)).Type ?? dt;
                    r[i] = dt;
                }
            }
        }
        catch (Exception) { }
        return r;
    }

    /// <summary>Chooses the TDS type from the declared or inferred type, else from the values.</summary>
    static void Describe(Column c, string type, IEnumerable<object> values)
    {
        type = type?.ToLowerInvariant();
        var m = type == null ? null : Regex.Match(type, @"^([a-z0-9_]+)(?:\((\w+)(?:,(\d+))?\))?");
        string b = m?.Groups[1].Value;
        switch (b)
        {
            case "tinyint": c.Kind = TdsKind.Int; c.Size = 1; return;
            case "smallint": c.Kind = TdsKind.Int; c.Size = 2; return;
            case "int": case "integer": c.Kind = TdsKind.Int; c.Size = values.Any(v => v is long l && (l > int.MaxValue || l < int.MinValue)) ? 8 : 4; return;
            case "bigint": c.Kind = TdsKind.Int; c.Size = 8; return;
            case "bit": c.Kind = TdsKind.Bit; return;
            case "float": case "real": case "double": c.Kind = TdsKind.Float; return;
            case "money": case "smallmoney": c.Kind = TdsKind.Money; return;
            case "decimal": case "numeric":
                c.Kind = TdsKind.Decimal;
                c.Precision = m.Groups[2].Success && int.TryParse(m.Groups[2].Value, out int p) ? p : 18;
                c.Scale = m.Groups[3].Success ? int.Parse(m.Groups[3].Value) : 0;
                return;
            case "date": case "datetime": case "smalldatetime": case "datetime2": c.Kind = TdsKind.Date; return;
            // A uniqueidentifier column is sent as text here, where SQL Server sends the GUID
            // type.
            case "varchar": case "nvarchar": case "char": case "nchar": case "text": case "ntext": case "sysname": case "uniqueidentifier":
                c.Kind = TdsKind.Text; break;
            default:
                var vs = values.Where(v => !Functions.Null(v)).ToList();
                if (vs.Count > 0 && vs.All(v => v is long)) { c.Kind = TdsKind.Int; c.Size = vs.All(v => (long)v >= int.MinValue && (long)v <= int.MaxValue) ? 4 : 8; return; }
                if (vs.Count > 0 && vs.All(v => v is long || v is double)) { c.Kind = TdsKind.Float; return; }
                if (vs.Count > 0 && vs.All(Functions.IsStoredDate)) { c.Kind = TdsKind.Date; return; }
                c.Kind = TdsKind.Text; break;
        }
        c.Max = values.Any(v => v is string s && s.Length > 4000 || v is byte[]);
    }

    /// <summary>A SQLite value in the form the column's TDS type writes.</summary>
    object Value(Column c, object v)
    {
        if (Functions.Null(v)) return null;
        try
        {
            switch (c.Kind)
            {
                case TdsKind.Int: case TdsKind.Bit:
                    return v is long ? v : Convert.ToInt64(Functions.Convert(c.Kind == TdsKind.Bit ? "bit" : "bigint", v, 0, false, false, _dateFormat));
                case TdsKind.Float: case TdsKind.Money: case TdsKind.Decimal:
                    // Money and decimal values pass through a double, so digits beyond a double's
                    // precision are lost, while SQL Server keeps them exact.
                    return Convert.ToDouble(Functions.Convert("float", v, 0, false, false, _dateFormat));
                case TdsKind.Date:
                    return Functions.ToDate(v, 0, _dateFormat);
                default:
                    return v is byte[] bytes ? System.Text.Encoding.UTF8.GetString(bytes) : v is double d ? d.ToString("0.###############", System.Globalization.CultureInfo.InvariantCulture) : Convert.ToString(v, System.Globalization.CultureInfo.InvariantCulture);
            }
        }
        catch (InvalidOperationException ex) { throw TsqlException.Decode(ex.Message) ?? new TsqlException(50000, ex.Message); }
    }
}
