// Stand-in for SQL Server: one client connection. It speaks the part of TDS 7.4 (MS-TDS) that
// 003's commands need: PRELOGIN, LOGIN7, SQL batches and RPC calls to sp_executesql, answered with
// COLMETADATA/ROW/DONE, row counts and ERROR tokens. The SQL itself runs on SQLite.
using System.Globalization;
using System.Net.Sockets;
using System.Text;
using Microsoft.Data.Sqlite;

namespace SqlServerStub
{
    public class TdsSession
    {
        private const byte Reply = 0x04;
        private const ushort DoneMore = 0x01, DoneError = 0x02, DoneCount = 0x10, DoneAttention = 0x20;
        private static readonly object databaseLock = new object();
        private static readonly byte[] collation = { 0x09, 0x04, 0xD0, 0x00, 0x34 };

        private readonly TcpClient client;
        private readonly NetworkStream stream;
        private readonly string connectionString;
        private int packetSize = 4096;

        public TdsSession(TcpClient client, string database)
        {
            this.client = client;
            stream = client.GetStream();
            connectionString = new SqliteConnectionStringBuilder { DataSource = database }.ToString();
        }

        public void Run()
        {
            try
            {
                byte[] payload;
                int type;
                while ((type = ReadMessage(out payload)) >= 0)
                {
                    switch (type)
                    {
                        case 0x12: Send(Prelogin()); break;
                        case 0x10: Login(payload); break;
                        case 0x01: Send(Execute(Batch(payload), new List<KeyValuePair<string, object>>(), false)); break;
                        case 0x03: Rpc(payload); break;
                        case 0x06: Send(Done(0xFD, DoneAttention, 0)); break;
                        // Any other message type, such as a transaction manager request or a bulk
                        // load, gets an ERROR token here, where SQL Server would carry it out.
                        default: Send(Error("TDS message type " + type + " is not supported", 0xFD)); break;
                    }
                }
            }
            catch (IOException)
            {
            }
            finally
            {
                client.Close();
            }
        }

        // ---- packets ----

        private int ReadMessage(out byte[] payload)
        {
            MemoryStream message = new MemoryStream();
            byte[] header = new byte[8];
            int type;
            do
            {
                if (!ReadExactly(header))
                {
                    payload = null;
                    return -1;
                }
                type = header[0];
                byte[] data = new byte[((header[2] << 8) | header[3]) - 8];
                if (!ReadExactly(data))
                {
                    payload = null;
                    return -1;
                }
                message.Write(data, 0, data.Length);
            }
            while ((header[1] & 0x01) == 0);
            payload = message.ToArray();
            return type;
        }

        private bool ReadExactly(byte[] buffer)
        {
            int read = 0;
            while (read < buffer.Length)
            {
                int n = stream.Read(buffer, read, buffer.Length - read);
                if (n == 0)
                    return false;
                read += n;
            }
            return true;
        }

        /// <summary>Sends a reply split into packets of the negotiated size.</summary>
        private void Send(byte[] data)
        {
            int chunk = packetSize - 8;
            byte packetId = 1;
            for (int offset = 0; offset < data.Length || offset == 0; offset += chunk)
            {
                int length = Math.Min(chunk, data.Length - offset);
                bool last = offset + length >= data.Length;
                byte[] packet = new byte[length + 8];
                packet[0] = Reply;
                packet[1] = (byte)(last ? 0x01 : 0x00);
                packet[2] = (byte)((length + 8) >> 8);
                packet[3] = (byte)(length + 8);
                packet[6] = packetId++;
                Array.Copy(data, offset, packet, 8, length);
                stream.Write(packet, 0, packet.Length);
                if (last)
                    break;
            }
        }

        // ---- login ----

        private static byte[] Prelogin()
        {
            // VERSION, ENCRYPTION (2 = not supported), INSTOPT, THREADID, MARS (off).
            byte[][] options = { new byte[] { 14, 0, 0, 0, 0, 0 }, new byte[] { 2 }, new byte[] { 0 }, new byte[0], new byte[] { 0 } };
            TdsWriter w = new TdsWriter();
            int offset = options.Length * 5 + 1;
            for (int i = 0; i < options.Length; i++)
            {
                w.Byte((byte)i).BigEndianShort(offset).BigEndianShort(options[i].Length);
                offset += options[i].Length;
            }
            w.Byte(0xFF);
            foreach (byte[] option in options)
                w.Bytes(option);
            return w.ToArray();
        }

        private void Login(byte[] login)
        {
            // Any login is accepted here. The user name and password in LOGIN7 are never checked,
            // unlike SQL Server, which checks them. The database is always reported as
            // FaxSubmissions, whatever the client asked for. Only the requested packet size at
            // offset 8 is read.
            int requested = BitConverter.ToInt32(login, 8);
            TdsWriter w = new TdsWriter();
            w.EnvChange(1, Ucs2Bytes("FaxSubmissions", true), Ucs2Bytes("master", true));
            w.EnvChange(7, Prefixed(collation), new byte[] { 0 });
            TdsWriter ack = new TdsWriter().Byte(1).Bytes(new byte[] { 0x74, 0x00, 0x00, 0x04 })
                .Bytes(Ucs2Bytes("SQL Server stand-in", true)).Bytes(new byte[] { 14, 0, 0, 0 });
            w.Byte(0xAD).Short(ack.Length).Bytes(ack.ToArray());
            if (requested >= 512)
                w.EnvChange(4, Ucs2Bytes(requested.ToString(CultureInfo.InvariantCulture), true), Ucs2Bytes(packetSize.ToString(CultureInfo.InvariantCulture), true));
            w.Bytes(Done(0xFD, 0, 0));
            Send(w.ToArray());
            if (requested >= 512)
                packetSize = requested;
        }

        // ---- requests ----

        private static string Batch(byte[] payload)
        {
            int headers = BitConverter.ToInt32(payload, 0);
            return Encoding.Unicode.GetString(payload, headers, payload.Length - headers);
        }

        private void Rpc(byte[] payload)
        {
            TdsReader r = new TdsReader(payload, BitConverter.ToInt32(payload, 0));
            int nameLength = r.UShort();
            bool executeSql = nameLength == 0xFFFF ? r.UShort() == 10
                : string.Equals(r.Ucs2(nameLength), "sp_executesql", StringComparison.OrdinalIgnoreCase);
            r.UShort();
            List<KeyValuePair<string, object>> parameters = new List<KeyValuePair<string, object>>();
            try
            {
                while (r.More && r.Peek() != 0x80 && r.Peek() != 0xFF)
                {
                    string name = r.Ucs2(r.Byte());
                    r.Byte();
                    parameters.Add(new KeyValuePair<string, object>(name, r.TypedValue()));
                }
            }
            catch (NotSupportedException ex)
            {
                Send(Error(ex.Message, 0xFE));
                return;
            }
            // Only sp_executesql is run. SQL Server would run any procedure named in the RPC.
            if (!executeSql || parameters.Count == 0)
            {
                Send(Error("Only sp_executesql is supported", 0xFE));
                return;
            }
            // The second argument, the parameter declarations, is skipped. Values are bound with
            // the types they were sent as, not the declared types, unlike SQL Server.
            Send(Execute((string)parameters[0].Value, parameters.Skip(2).ToList(), true));
        }

        /// <summary>
        /// Runs the SQL on SQLite with the parameters bound by name; each result set becomes
        /// COLMETADATA and ROW tokens, each statement a DONE (DONEINPROC inside an RPC) with its
        /// row count, and a statement SQLite refuses an ERROR token.
        /// </summary>
        private byte[] Execute(string sql, List<KeyValuePair<string, object>> parameters, bool rpc)
        {
            byte statementDone = rpc ? (byte)0xFF : (byte)0xFD;
            TdsWriter w = new TdsWriter();
            try
            {
                // The SQL runs on SQLite, so its dialect is SQLite's, not T-SQL. One static lock
                // lets only one statement run at a time across all sessions, where SQL Server runs
                // sessions concurrently.
                lock (databaseLock)
                {
                    using (SqliteConnection connection = new SqliteConnection(connectionString))
                    using (SqliteCommand command = connection.CreateCommand())
                    {
                        connection.Open();
                        command.CommandText = sql;
                        foreach (KeyValuePair<string, object> parameter in parameters)
                            command.Parameters.AddWithValue(parameter.Key, parameter.Value ?? DBNull.Value);
                        using (SqliteDataReader reader = command.ExecuteReader())
                        {
                            bool results = false;
                            do
                            {
                                if (reader.FieldCount > 0)
                                {
                                    results = true;
                                    WriteResultSet(w, reader);
                                }
                            }
                            while (reader.NextResult());
                            if (!results && reader.RecordsAffected >= 0)
                                w.Bytes(Done(statementDone, DoneMore | DoneCount, reader.RecordsAffected));
                        }
                    }
                }
            }
            catch (Exception ex) when (ex is SqliteException || ex is FormatException || ex is InvalidCastException)
            {
                return Error(ex.Message, rpc ? (byte)0xFE : (byte)0xFD);
            }
            if (rpc)
                w.Byte(0x79).Int(0);
            w.Bytes(Done(rpc ? (byte)0xFE : (byte)0xFD, 0, 0));
            return w.ToArray();
        }

        private static void WriteResultSet(TdsWriter w, SqliteDataReader reader)
        {
            List<object[]> rows = new List<object[]>();
            while (reader.Read())
            {
                object[] row = new object[reader.FieldCount];
                reader.GetValues(row);
                rows.Add(row);
            }
            char[] types = new char[reader.FieldCount];
            w.Byte(0x81).Short(reader.FieldCount);
            for (int i = 0; i < reader.FieldCount; i++)
            {
                // Integer columns always go out as bigint, real columns as float and date columns
                // as datetime, whatever the declared type. SQL Server sends each column's own
                // type, such as int or datetime2.
                types[i] = ColumnType(reader.GetDataTypeName(i), rows.Select(row => row[i]).FirstOrDefault(v => v != DBNull.Value));
                w.Int(0).Short(0x0001);
                switch (types[i])
                {
                    case 'i': w.Byte(0x26).Byte(8); break;
                    case 'f': w.Byte(0x6D).Byte(8); break;
                    case 'd': w.Byte(0x6F).Byte(8); break;
                    case 'b': w.Byte(0xA5).Short(0xFFFF); break;
                    default: w.Byte(0xE7).Short(0xFFFF).Bytes(collation); break;
                }
                w.Bytes(Ucs2Bytes(reader.GetName(i), true));
            }
            foreach (object[] row in rows)
            {
                w.Byte(0xD1);
                for (int i = 0; i < row.Length; i++)
                {
                    object value = row[i];
                    if (types[i] == 'i' || types[i] == 'f' || types[i] == 'd')
                    {
                        if (value == DBNull.Value)
                            w.Byte(0);
                        else if (types[i] == 'i')
                            w.Byte(8).Long(Convert.ToInt64(value, CultureInfo.InvariantCulture));
                        else if (types[i] == 'f')
                            w.Byte(8).Bytes(BitConverter.GetBytes(Convert.ToDouble(value, CultureInfo.InvariantCulture)));
                        else
                            w.Byte(8).DateTime(Convert.ToDateTime(value, CultureInfo.InvariantCulture));
                    }
                    else if (value == DBNull.Value)
                        w.Long(-1);
                    else
                    {
                        byte[] data = value as byte[] ?? (types[i] == 'b'
                            ? Encoding.UTF8.GetBytes(Convert.ToString(value, CultureInfo.InvariantCulture))
                            : Encoding.Unicode.GetBytes(Convert.ToString(value, CultureInfo.InvariantCulture)));
                        w.Long(data.Length);
                        if (data.Length > 0)
                            w.Int(data.Length).Bytes(data);
                        w.Int(0);
                    }
                }
            }
            w.Bytes(Done(0xFD, DoneMore | DoneCount, rows.Count));
        }

        /// <summary>
        /// The SQL Server type a column is sent as: i bigint, f float, d datetime, b varbinary(max),
        /// s nvarchar(max); from the declared column type, else from the first value.
        /// </summary>
        private static char ColumnType(string declared, object sample)
        {
            string type = (declared ?? "").ToUpperInvariant();
            if (type.Contains("DATE") || type.Contains("TIME")) return 'd';
            if (type.Contains("INT")) return 'i';
            if (type.Contains("CHAR") || type.Contains("TEXT") || type.Contains("CLOB")) return 's';
            if (type.Contains("BLOB") || type.Contains("BINARY") || type.Contains("IMAGE")) return 'b';
            if (type.Contains("REAL") || type.Contains("FLOA") || type.Contains("DOUB")) return 'f';
            if (sample is long) return 'i';
            if (sample is double) return 'f';
            if (sample is byte[]) return 'b';
            return 's';
        }

        // ---- tokens ----

        private static byte[] Done(byte token, ushort status, long rows)
        {
            return new TdsWriter().Byte(token).Short(status).Short(0).Long(rows).ToArray();
        }

        /// <summary>An ERROR token (class 16, so SqlClient throws SqlException) and its DONE.</summary>
        private static byte[] Error(string message, byte doneToken)
        {
            TdsWriter body = new TdsWriter().Int(50000).Byte(1).Byte(16)
                .Short(message.Length).Bytes(Encoding.Unicode.GetBytes(message))
                .Bytes(Ucs2Bytes("localhost", true)).Byte(0).Int(1);
            return new TdsWriter().Byte(0xAA).Short(body.Length).Bytes(body.ToArray())
                .Bytes(Done(doneToken, DoneError, 0)).ToArray();
        }

        private static byte[] Ucs2Bytes(string text, bool prefixed)
        {
            byte[] data = Encoding.Unicode.GetBytes(text);
            return prefixed ? new[] { (byte)text.Length }.Concat(data).ToArray() : data;
        }

        private static byte[] Prefixed(byte[] data)
        {
            return new[] { (byte)data.Length }.Concat(data).ToArray();
        }
    }
}
