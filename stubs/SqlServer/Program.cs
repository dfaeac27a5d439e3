// SQL Server stand-in (not the real server): a TDS listener for the program's System.Data.SqlClient
// connections. Each database is one SQLite file in the data folder; each T-SQL statement is parsed
// with ScriptDom and run on SQLite. Start: dotnet SqlServerStandIn.dll --host 127.0.0.1 --port 14330
// --data <folder> [--user sa --password secret: only that SQL login is taken; without them any is]
// [--script file: T-SQL run once in CompacWAdmin when the data folder is new, e.g. Prueba.sql]
// [--dateformat dmy: the login's date order, as a server whose default language is Español; mdy else].
using System.Net;
using System.Net.Sockets;
using System.Text;

namespace SqlServerStandIn;

static class Program
{
    static int Main(string[] args)
    {
        string host = "127.0.0.1", data = "SqlServerData", user = null, password = null, script = null, dateFormat = "mdy"; int port = 1433;
        for (int i = 0; i + 1 < args.Length; i += 2)
        {
            switch (args[i])
            {
                case "--host": host = args[i + 1]; break;
                case "--port": port = int.Parse(args[i + 1]); break;
                case "--data": data = args[i + 1]; break;
                case "--user": user = args[i + 1]; break;
                case "--password": password = args[i + 1]; break;
                case "--script": script = args[i + 1]; break;
                case "--dateformat": dateFormat = args[i + 1].ToLowerInvariant(); break;
                default: Console.Error.WriteLine("usage: SqlServerStandIn [--host 127.0.0.1] [--port 1433] [--data folder] [--user name --password secret] [--script file] [--dateformat mdy|dmy]"); return 2;
            }
        }
        var catalog = new Catalog(Path.GetFullPath(data)) { User = user, Password = password, DateFormat = dateFormat };
        if (catalog.Prepare() && script != null)
        {
            using var e = new Engine(catalog, Catalog.AdminDatabase);
            var t = new TokenWriter();
            e.Run(File.ReadAllText(script), null, t, false);
            if (t.HasError) Console.Error.WriteLine($"{script}: a statement failed; the data folder keeps what ran.");
        }
        var listener = new TcpListener(IPAddress.Parse(host), port);
        listener.Start();
        Console.WriteLine($"SQL Server stand-in listening on {host},{port}, data in {catalog.Folder}");
        while (true)
        {
            var client = listener.AcceptTcpClient();
            client.NoDelay = true;
            new Thread(() => new Session(catalog, client).Run()) { IsBackground = true }.Start();
        }
    }
}

/// <summary>One client connection: pre-login, login, then batches and RPCs until it closes.</summary>
sealed class Session
{
    readonly Catalog _catalog;
    readonly TcpClient _client;
    readonly TdsStream _io;
    Engine _engine;

    public Session(Catalog catalog, TcpClient client)
    {
        _catalog = catalog; _client = client; _io = new TdsStream(client.GetStream());
    }

    public void Run()
    {
        try
        {
            while (true)
            {
                var msg = _io.Read();
                if (msg == null) break;
                var (type, status, data) = msg.Value;
                if ((status & 0x18) != 0 && _engine != null) _engine.Reset();
                switch (type)
                {
                    case 0x12: _io.Send(0x04, PreLogin()); break;
                    case 0x10: if (!Login(data)) return; break;
                    case 0x01: _io.Send(0x04, Batch(data)); break;
                    case 0x03: _io.Send(0x04, Rpc(data)); break;
                    case 0x06:
                        var t = new TokenWriter();
                        t.DoneToken(TokenWriter.Done, TokenWriter.DoneAttn, 0, 0);
                        _io.Send(0x04, t.ToArray()); break;
                    // Any other request type, including transaction manager requests, gets error
                    // 40000 here, whereas SQL Server serves those requests.
                    default:
                        var e = new TokenWriter();
                        e.Message(true, 40000, 1, 16, $"Request type 0x{type:X2} is not supported by the SQL Server stand-in.", Catalog.ServerName, 1);
                        e.DoneToken(TokenWriter.Done, TokenWriter.DoneError, 0, 0);
                        _io.Send(0x04, e.ToArray()); break;
                }
            }
        }
        catch (IOException) { }
        catch (Exception ex) { Console.Error.WriteLine(ex); }
        finally { _engine?.Dispose(); _client.Close(); }
    }

    static byte[] PreLogin()
    {
        var m = new MemoryStream();
        byte[][] values = { new byte[] { 16, 0, 0x10, 0x00, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, Array.Empty<byte>(), new byte[] { 0 } };
        int offset = values.Length * 5 + 1;
        for (int i = 0; i < values.Length; i++)
        {
            m.WriteByte((byte)i);
            m.WriteByte((byte)(offset >> 8)); m.WriteByte((byte)offset);
            m.WriteByte((byte)(values[i].Length >> 8)); m.WriteByte((byte)values[i].Length);
            offset += values[i].Length;
        }
        m.WriteByte(0xFF);
        foreach (var v in values) m.Write(v);
        return m.ToArray();
    }

    bool Login(byte[] d)
    {
        var r = new TdsReader(d);
        int packetSize = BitConverter.ToInt32(d, 8);
        string database = r.TextAt(BitConverter.ToUInt16(d, 68), BitConverter.ToUInt16(d, 70));
        if (database == "") database = "master";
        var t = new TokenWriter();
        string user = r.TextAt(BitConverter.ToUInt16(d, 40), BitConverter.ToUInt16(d, 42));
        // The password travels with each byte's halves swapped and XORed with 0xA5.
        var pw = new byte[BitConverter.ToUInt16(d, 46) * 2];
        for (int i = 0; i < pw.Length; i++) { int b = d[BitConverter.ToUInt16(d, 44) + i] ^ 0xA5; pw[i] = (byte)((b << 4 | b >> 4) & 0xFF); }
        if (_catalog.Password != null && (user != _catalog.User || Encoding.Unicode.GetString(pw) != _catalog.Password))
        {
            t.Message(true, 18456, 1, 14, $"Login failed for user '{user}'.", Catalog.ServerName, 1);
            t.DoneToken(TokenWriter.Done, TokenWriter.DoneError, 0, 0);
            _io.Send(0x04, t.ToArray());
            return false;
        }
        string name = _catalog.Find(database);
        if (name == null)
        {
            t.Message(true, 4060, 1, 11, $"Cannot open database \"{database}\" requested by the login. The login failed.", Catalog.ServerName, 1);
            t.Message(true, 18456, 1, 14, "Login failed for user.", Catalog.ServerName, 1);
            t.DoneToken(TokenWriter.Done, TokenWriter.DoneError, 0, 0);
            _io.Send(0x04, t.ToArray());
            return false;
        }
        _engine = new Engine(_catalog, name);
        if (packetSize >= 512 && packetSize <= 32767) _io.PacketSize = packetSize;
        t.EnvChangeText(1, name, "master");
        t.Message(false, 5701, 2, 0, $"Changed database context to '{name}'.", Catalog.ServerName, 1);
        t.EnvChangeCollation();
        t.EnvChangeText(2, "us_english", "");
        t.LoginAcknowledge();
        t.EnvChangeText(4, _io.PacketSize.ToString(), "4096");
        t.DoneToken(TokenWriter.Done, 0, 0, 0);
        _io.Send(0x04, t.ToArray());
        return true;
    }

    byte[] Batch(byte[] d)
    {
        int headers = BitConverter.ToInt32(d, 0);
        string sql = Encoding.Unicode.GetString(d, headers, d.Length - headers);
        var t = new TokenWriter();
        _engine.Run(sql, null, t, false);
        return t.ToArray();
    }

    byte[] Rpc(byte[] d)
    {
        var t = new TokenWriter();
        var r = new TdsReader(d, BitConverter.ToInt32(d, 0));
        int nameLen = r.U16();
        string proc = nameLen == 0xFFFF ? (r.U16() == 10 ? "sp_executesql" : null) : r.Text(nameLen);
        r.U16();
        var args = new List<(string Name, object Value, string Type)>();
        try
        {
            while (r.More && r.B[r.Pos] != 0x80 && r.B[r.Pos] != 0xFF)
            {
                // The status byte, which marks output parameters, is skipped, so no output values
                // are sent back as SQL Server would send them.
                string pname = r.BVarChar(); r.U8();
                args.Add(Parameters.Read(r, pname));
            }
        }
        catch (NotSupportedException ex)
        {
            t.Message(true, 8009, 1, 16, ex.Message, Catalog.ServerName, 1);
            t.DoneToken(TokenWriter.Done, TokenWriter.DoneError, 0, 0);
            return t.ToArray();
        }
        // Only sp_executesql is run; any other procedure name, which SQL Server would look up and
        // execute, gets error 2812.
        if (!string.Equals(proc, "sp_executesql", StringComparison.OrdinalIgnoreCase) || args.Count == 0)
        {
            t.Message(true, 2812, 62, 16, $"Could not find stored procedure '{proc}'.", Catalog.ServerName, 1);
            t.DoneToken(TokenWriter.Done, TokenWriter.DoneError, 0, 0);
            return t.ToArray();
        }
        var values = new Dictionary<string, (object, string)>(StringComparer.OrdinalIgnoreCase);
        var types = Parameters.Declarations(args.Count > 1 ? args[1].Value as string : null);
        for (int i = 2; i < args.Count; i++)
        {
            string n = args[i].Name.StartsWith("@") ? args[i].Name : "@" + args[i].Name;
            values[n] = (args[i].Value, types.TryGetValue(n, out var ty) ? ty : args[i].Type);
        }
        foreach (var kv in types) if (!values.ContainsKey(kv.Key)) values[kv.Key] = (null, kv.Value);
        _engine.Run(args[0].Value as string ?? "", values, t, true);
        return t.ToArray();
    }
}
