// Stand-in for SQL Server (not the real product): one client connection. Answers PRELOGIN (no encryption)
// and LOGIN7, then turns SQL batches, RPC calls and transaction manager requests into ISession calls and
// the engine's events into TDS tokens. A reader thread takes the client's packets so that an ATTENTION
// can cancel the running request.
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace SqlServerStandIn
{
    /// <summary>
    /// Serves one client over TDS. A reader thread queues incoming messages while Run handles them
    /// one at a time. An ATTENTION that arrives during a request is caught under the shared lock
    /// and cancels the session instead of being queued. Engine events from batches and RPC calls
    /// become TDS tokens, and each DONE is held back so the last one of a batch can drop its
    /// more-results bit. Unlike SQL Server, it offers no encryption in PRELOGIN.
    /// </summary>
    sealed class TdsConnection
    {
        const byte TokenColMetadata = 0x81, TokenRow = 0xD1, TokenReturnStatus = 0x79, TokenReturnValue = 0xAC,
            TokenError = 0xAA, TokenInfo = 0xAB, TokenLoginAck = 0xAD, TokenEnvChange = 0xE3,
            TokenDone = 0xFD, TokenDoneProc = 0xFE, TokenDoneInProc = 0xFF;
        const int DoneMore = 0x01, DoneError = 0x02, DoneCount = 0x10, DoneAttention = 0x20;
        const int CmdSelect = 0xC1;
        const string ServerName = "SQLSTANDIN";
        static readonly string[] ProcNames = { null, "sp_cursor", "sp_cursoropen", "sp_cursorprepare", "sp_cursorexecute",
            "sp_cursorprepexec", "sp_cursorunprepare", "sp_cursorfetch", "sp_cursoroption", "sp_cursorclose",
            "sp_executesql", "sp_prepare", "sp_execute", "sp_prepexec", "sp_prepexecrpc", "sp_unprepare" };
        static int _lastSpid = 50;
        static long _lastTransaction;

        readonly TcpClient _client;
        readonly IEngine _engine;
        readonly TdsPacketWriter _out;
        readonly BlockingCollection<TdsMessage> _incoming = new BlockingCollection<TdsMessage>();
        readonly object _gate = new object();
        bool _executing, _attention;
        ISession _session;
        string _loginDatabase, _user, _database;
        long _transaction;

        public TdsConnection(TcpClient client, IEngine engine)
        {
            _client = client;
            _engine = engine;
            _out = new TdsPacketWriter(client.GetStream()) { Spid = (ushort)Interlocked.Increment(ref _lastSpid) };
        }

        public void Run()
        {
            var reader = new Thread(ReadMessages) { IsBackground = true };
            reader.Start();
            try
            {
                while (true)
                {
                    var message = _incoming.Take();
                    if (message == null) break;
                    if ((message.Status & 0x08) != 0 && _session != null) ResetSession();
                    switch (message.Type)
                    {
                        case TdsPacketType.PreLogin: PreLogin(); break;
                        case TdsPacketType.Login7: if (!Login(message.Data)) return; break;
                        case TdsPacketType.SqlBatch: Batch(message.Data); break;
                        case TdsPacketType.Rpc: Rpc(message.Data); break;
                        case TdsPacketType.TransactionManager: TransactionManager(message.Data); break;
                        case TdsPacketType.Attention: Done(TokenDone, DoneAttention, 0, null); _out.EndMessage(); break;
                        default: return;
                    }
                }
            }
            catch (IOException) { }
            catch (SocketException) { }
            catch (ObjectDisposedException) { }
            catch (Exception ex) { Console.Error.WriteLine("Connection " + _out.Spid + ": " + ex); }
            finally
            {
                try { _session?.Dispose(); } catch (Exception ex) { Console.Error.WriteLine(ex.Message); }
                _client.Close();
            }
        }

        void ReadMessages()
        {
            var reader = new TdsPacketReader(_client.GetStream());
            try
            {
                while (true)
                {
                    var message = reader.Read();
                    if (message == null) break;
                    if (message.Type == TdsPacketType.Attention)
                    {
                        lock (_gate)
                        {
                            if (_executing)
                            {
                                _attention = true;
                                try { _session?.Cancel(); } catch (Exception) { }
                                continue;
                            }
                        }
                    }
                    _incoming.Add(message);
                }
            }
            catch (Exception) { }
            _incoming.Add(null);
        }

        // ---- login ----

        void PreLogin()
        {
            // Options: VERSION, ENCRYPTION (NOT_SUP: no TLS), INSTOPT, THREADID, MARS; then their data.
            byte[][] values = { new byte[] { 15, 0, 0x07, 0xD0, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[4], new byte[] { 0 } };
            int offset = values.Length * 5 + 1;
            for (int i = 0; i < values.Length; i++)
            {
                _out.Byte((byte)i);
                _out.Byte((byte)(offset >> 8)); _out.Byte((byte)offset);
                _out.Byte(0); _out.Byte((byte)values[i].Length);
                offset += values[i].Length;
            }
            _out.Byte(0xFF);
            foreach (var v in values) _out.Bytes(v);
            _out.EndMessage();
        }

        /// <summary>
        /// The password in the LOGIN7 record is never read, so any password is accepted and login
        /// fails only when the engine refuses to open the session; SQL Server checks the password
        /// for SQL logins.
        /// </summary>
        bool Login(byte[] d)
        {
            string Field(int at) => Encoding.Unicode.GetString(d, BitConverter.ToUInt16(d, at), BitConverter.ToUInt16(d, at + 2) * 2);
            int packetSize = BitConverter.ToInt32(d, 8);
            _user = Field(40);
            _loginDatabase = Field(68);
            if (string.IsNullOrEmpty(_loginDatabase)) _loginDatabase = "master";
            try
            {
                _session = _engine.Open(_loginDatabase, _user);
            }
            catch (Exception ex)
            {
                if (ex is SqlErrorException se) Message(TokenError, se.Number, 1, se.Class < 11 ? (byte)11 : se.Class, se.Message, "", 1);
                else Console.Error.WriteLine("Login: " + ex);
                Message(TokenError, 18456, 1, 14, "Login failed for user '" + _user + "'.", "", 1);
                Done(TokenDone, DoneError, 0, null);
                _out.EndMessage();
                return false;
            }
            _database = _session.Database;
            EnvChange(1, _database, "master");
            Message(TokenInfo, 5701, 2, 0, "Changed database context to '" + _database + "'.", "", 1);
            var collation = new TdsPacketWriter(null);
            collation.Byte(7); collation.Byte(5); collation.Bytes(TdsType.Collation); collation.Byte(0);
            Token(TokenEnvChange, collation.ToArray());
            EnvChange(2, "us_english", "");
            Message(TokenInfo, 5703, 1, 0, "Changed language setting to us_english.", "", 1);
            var ack = new TdsPacketWriter(null);
            ack.Byte(1);
            // These bytes are fixed and do not depend on the version the client asks for in
            // LOGIN7, whereas SQL Server acknowledges the version it agreed with the client.
            ack.Bytes(new byte[] { 0x74, 0x00, 0x00, 0x04 });
            ack.BVarChar("Microsoft SQL Server");
            ack.Bytes(new byte[] { 15, 0, 0x07, 0xD0 });
            Token(TokenLoginAck, ack.ToArray());
            if (packetSize >= 512 && packetSize <= 32767)
            {
                EnvChange(4, packetSize.ToString(), "4096");
                Done(TokenDone, 0, 0, null);
                _out.EndMessage();
                _out.PacketSize = packetSize;
            }
            else
            {
                Done(TokenDone, 0, 0, null);
                _out.EndMessage();
            }
            return true;
        }

        /// <summary>sp_reset_connection: a fresh session on the login database.</summary>
        void ResetSession()
        {
            _session.Dispose();
            _session = _engine.Open(_loginDatabase, _user);
            _database = _session.Database;
            _transaction = 0;
        }

        // ---- requests ----

        void Batch(byte[] data)
        {
            var r = new TdsDataReader(data);
            r.SkipAllHeaders();
            string sql = r.Unicode((data.Length - r.Pos) / 2);
            Execute(() => _session.ExecuteBatch(sql), null, true);
            _out.EndMessage();
        }

        void Rpc(byte[] data)
        {
            var requests = new List<(string Name, List<RpcParameter> Parameters)>();
            try
            {
                var r = new TdsDataReader(data);
                r.SkipAllHeaders();
                while (!r.AtEnd)
                {
                    int nameLength = r.UShort();
                    string name;
                    if (nameLength == 0xFFFF)
                    {
                        int id = r.UShort();
                        name = id < ProcNames.Length ? ProcNames[id] : null;
                        if (name == null) throw new SqlErrorException(2812, "Could not find stored procedure with id " + id + ".");
                    }
                    else name = r.Unicode(nameLength);
                    r.UShort(); // option flags
                    var parameters = new List<RpcParameter>();
                    while (!r.AtEnd && r.Data[r.Pos] != 0xFF && r.Data[r.Pos] != 0xFE)
                    {
                        var p = new RpcParameter { Name = r.BVarChar() };
                        byte status = r.Byte();
                        p.IsOutput = (status & 0x01) != 0;
                        p.IsDefault = (status & 0x02) != 0;
                        var wire = TdsType.ReadTypeInfo(r, p.Type);
                        p.Value = TdsType.ReadValue(r, wire);
                        parameters.Add(p);
                    }
                    if (name == "sp_executesql")
                    {
                        if (parameters.Count > 0 && parameters[0].Name.Length == 0) parameters[0].Name = "@stmt";
                        if (parameters.Count > 1 && parameters[1].Name.Length == 0) parameters[1].Name = "@params";
                    }
                    requests.Add((name, parameters));
                    if (!r.AtEnd) r.Byte();
                }
            }
            catch (SqlErrorException ex)
            {
                Message(TokenError, ex.Number, 1, ex.Class, ex.Message, "", 1);
                Done(TokenDone, DoneError, 0, null);
                _out.EndMessage();
                return;
            }
            catch (Exception ex)
            {
                Message(TokenError, 8009, 1, 16, "The incoming tabular data stream (TDS) remote procedure call (RPC) protocol stream is incorrect. " + ex.Message, "", 1);
                Done(TokenDone, DoneError, 0, null);
                _out.EndMessage();
                return;
            }
            for (int i = 0; i < requests.Count; i++)
            {
                var (name, parameters) = requests[i];
                if (!Execute(() => _session.ExecuteRpc(name, parameters), parameters, i == requests.Count - 1)) break;
            }
            _out.EndMessage();
        }

        void TransactionManager(byte[] data)
        {
            var r = new TdsDataReader(data);
            r.SkipAllHeaders();
            int request = r.UShort();
            string sql;
            bool beginAfter = false;
            switch (request)
            {
                case 5: r.Byte(); sql = "BEGIN TRAN"; break;
                case 7: r.BVarChar(); beginAfter = !r.AtEnd && (r.Byte() & 0x01) != 0; sql = "COMMIT"; break;
                case 8: { string name = r.BVarChar(); beginAfter = !r.AtEnd && (r.Byte() & 0x01) != 0; sql = name.Length > 0 ? "ROLLBACK TRAN [" + name + "]" : "ROLLBACK"; break; }
                case 9: sql = "SAVE TRAN [" + r.BVarChar() + "]"; break;
                default:
                    // Only begin, commit, rollback and save requests are handled; other
                    // transaction manager requests, such as those for distributed transactions,
                    // get this error here, while SQL Server serves them.
                    Message(TokenError, 8009, 1, 16, "Transaction manager request " + request + " is not supported.", "", 1);
                    Done(TokenDone, DoneError, 0, null);
                    _out.EndMessage();
                    return;
            }
            bool ok = RunQuietly(sql);
            if (ok && request == 5) BeginTransaction();
            else if (ok && (request == 7 || request == 8))
            {
                var end = new TdsPacketWriter(null);
                end.Byte(request == 7 ? (byte)9 : (byte)10);
                end.Byte(0);
                end.Byte(8); end.Long(_transaction);
                Token(TokenEnvChange, end.ToArray());
                _transaction = 0;
                if (beginAfter && RunQuietly("BEGIN TRAN")) BeginTransaction();
            }
            Done(TokenDone, ok ? 0 : DoneError, 0, null);
            _out.EndMessage();
        }

        void BeginTransaction()
        {
            _transaction = Interlocked.Increment(ref _lastTransaction);
            var begin = new TdsPacketWriter(null);
            begin.Byte(8);
            begin.Byte(8); begin.Long(_transaction);
            begin.Byte(0);
            Token(TokenEnvChange, begin.ToArray());
        }

        /// <summary>Runs a statement for a transaction manager request: only its messages are sent.</summary>
        bool RunQuietly(string sql)
        {
            bool ok = true;
            try
            {
                foreach (var e in _session.ExecuteBatch(sql))
                {
                    if (e is MessageEvent m)
                    {
                        WriteMessage(m);
                        if (m.Class >= 11) ok = false;
                    }
                }
            }
            catch (Exception ex)
            {
                WriteException(ex);
                ok = false;
            }
            return ok;
        }

        /// <summary>Sends the events of one batch or procedure call, ending with DONE (batch) or DONEPROC (rpc != null).
        /// Returns false when the request was cancelled.</summary>
        bool Execute(Func<IEnumerable<EngineEvent>> run, List<RpcParameter> rpc, bool last)
        {
            lock (_gate) { _executing = true; _attention = false; }
            byte done = rpc == null ? TokenDone : TokenDoneInProc;
            int? pendingStatus = null;
            int pendingCmd = 0;
            long pendingCount = 0, lastRows = 0;
            bool resultInStatement = false, errorInStatement = false, anyError = false, returnStatus = false, cancelled = false;

            void FlushPending()
            {
                if (pendingStatus == null) return;
                Done(done, pendingStatus.Value | DoneMore, pendingCmd, pendingCount);
                pendingStatus = null;
            }
            void EndStatement(long? count)
            {
                FlushPending();
                pendingStatus = (count.HasValue ? DoneCount : 0) | (errorInStatement ? DoneError : 0);
                pendingCmd = resultInStatement ? CmdSelect : 0;
                pendingCount = count ?? 0;
                resultInStatement = errorInStatement = false;
            }

            IEnumerator<EngineEvent> events = null;
            try
            {
                events = run().GetEnumerator();
                while (true)
                {
                    lock (_gate) if (_attention) { cancelled = true; break; }
                    if (!events.MoveNext()) break;
                    long mark = _out.Mark;
                    try
                    {
                        switch (events.Current)
                        {
                            case ResultSetEvent rs:
                                if (resultInStatement) EndStatement(lastRows);
                                FlushPending();
                                resultInStatement = true;
                                lastRows = rs.Rows.Count;
                                WriteResultSet(rs);
                                break;
                            case DoneEvent d:
                                EndStatement(d.RowCount);
                                break;
                            case MessageEvent m:
                                FlushPending();
                                WriteMessage(m);
                                if (m.Class >= 11) errorInStatement = anyError = true;
                                break;
                            case ReturnStatusEvent s:
                                FlushPending();
                                WriteReturnStatus(s.Value);
                                returnStatus = true;
                                break;
                            case ReturnValueEvent v:
                                FlushPending();
                                WriteReturnValue(v, rpc);
                                break;
                        }
                    }
                    catch (Exception ex) when (!(ex is IOException))
                    {
                        _out.Rollback(mark);
                        WriteException(ex);
                        errorInStatement = anyError = true;
                        break;
                    }
                    CheckDatabase();
                    _out.Boundary();
                }
            }
            catch (Exception ex) when (!(ex is IOException))
            {
                FlushPending();
                WriteException(ex);
                errorInStatement = anyError = true;
            }
            finally
            {
                try { events?.Dispose(); } catch (Exception ex) { Console.Error.WriteLine(ex.Message); }
            }
            CheckDatabase();
            lock (_gate) { _executing = false; cancelled |= _attention; }
            if (cancelled)
            {
                Done(TokenDone, DoneAttention, 0, null);
                return false;
            }
            if (rpc == null)
            {
                if (pendingStatus == null || errorInStatement || resultInStatement) EndStatement(null);
                Done(TokenDone, pendingStatus.Value | (last ? 0 : DoneMore), pendingCmd, pendingCount);
                return true;
            }
            if (resultInStatement || errorInStatement) EndStatement(null);
            FlushPending();
            if (!returnStatus && !anyError) WriteReturnStatus(0);
            Done(TokenDoneProc, (anyError ? DoneError : 0) | (last ? 0 : DoneMore), 0, null);
            return true;
        }

        void CheckDatabase()
        {
            string now = _session.Database;
            if (string.IsNullOrEmpty(now) || now == _database) return;
            EnvChange(1, now, _database);
            _database = now;
        }

        // ---- tokens ----

        void WriteResultSet(ResultSetEvent rs)
        {
            var wires = new TdsType.Wire[rs.Columns.Count];
            for (int i = 0; i < wires.Length; i++)
            {
                wires[i] = TdsType.ForColumn(rs.Columns[i]);
                foreach (var row in rs.Rows) TdsType.FitValue(wires[i], row[i]);
            }
            _out.Byte(TokenColMetadata);
            _out.UShort(wires.Length);
            for (int i = 0; i < wires.Length; i++)
            {
                _out.Int(0);
                _out.UShort((rs.Columns[i].Nullable ? 0x01 : 0) | 0x08);
                TdsType.WriteTypeInfo(_out, wires[i], true);
                _out.BVarChar(rs.Columns[i].Name);
            }
            _out.Boundary();
            foreach (var row in rs.Rows)
            {
                long mark = _out.Mark;
                try
                {
                    _out.Byte(TokenRow);
                    for (int i = 0; i < wires.Length; i++) TdsType.WriteValue(_out, wires[i], row[i]);
                }
                catch (Exception)
                {
                    _out.Rollback(mark);
                    throw;
                }
                _out.Boundary();
            }
        }

        void WriteReturnStatus(int value)
        {
            _out.Byte(TokenReturnStatus);
            _out.Int(value);
        }

        void WriteReturnValue(ReturnValueEvent v, List<RpcParameter> parameters)
        {
            int ordinal = 0;
            string name = v.Name ?? "";
            if (!name.StartsWith("@") && name.Length > 0) name = "@" + name;
            if (parameters != null)
            {
                int found = parameters.FindIndex(p => string.Equals(p.Name, name, StringComparison.OrdinalIgnoreCase));
                if (found >= 0) { ordinal = found; if (parameters[found].Name.Length > 0) name = parameters[found].Name; }
            }
            var wire = TdsType.ForColumn(v.Type);
            if (wire.Type == TdsType.NText) { wire.Type = TdsType.NVarChar; wire.Length = -1; }
            if (wire.Type == TdsType.Image) { wire.Type = TdsType.BigVarBinary; wire.Length = -1; }
            TdsType.FitValue(wire, v.Value);
            _out.Byte(TokenReturnValue);
            _out.UShort(ordinal);
            _out.BVarChar(name);
            _out.Byte(0x01);
            _out.Int(0);
            _out.UShort(0x01);
            TdsType.WriteTypeInfo(_out, wire, false);
            TdsType.WriteValue(_out, wire, v.Value);
        }

        void WriteMessage(MessageEvent m)
        {
            Message(m.Class >= 11 ? TokenError : TokenInfo, m.Number, m.State, m.Class, m.Message, m.Procedure, m.Line);
        }

        void WriteException(Exception ex)
        {
            if (ex is SqlErrorException se) Message(TokenError, se.Number, 1, se.Class, se.Message, "", 1);
            else
            {
                Console.Error.WriteLine("Engine failure: " + ex);
                Message(TokenError, 50000, 1, 16, ex.Message, "", 1);
            }
        }

        void Message(byte token, int number, byte state, byte @class, string text, string procedure, int line)
        {
            var m = new TdsPacketWriter(null);
            m.Int(number); m.Byte(state); m.Byte(@class);
            m.USVarChar(text);
            // Every error and info message names this fixed server, not the instance name SQL
            // Server would report.
            m.BVarChar(ServerName);
            m.BVarChar(procedure ?? "");
            m.Int(line);
            Token(token, m.ToArray());
        }

        void EnvChange(byte type, string newValue, string oldValue)
        {
            var e = new TdsPacketWriter(null);
            e.Byte(type); e.BVarChar(newValue); e.BVarChar(oldValue);
            Token(TokenEnvChange, e.ToArray());
        }

        /// <summary>A token with a ushort length before its data.</summary>
        void Token(byte token, byte[] data)
        {
            _out.Byte(token);
            _out.UShort(data.Length);
            _out.Bytes(data);
        }

        void Done(byte token, int status, int command, long? count)
        {
            _out.Byte(token);
            _out.UShort(status);
            _out.UShort(command);
            _out.Long(count ?? 0);
        }
    }
}
