// Stand-in for SQL Server (not the real product): TDS packet framing. A message is a run of packets
// (8-byte header: type, status, big-endian length, SPID, packet id, window) ending with the EOM status bit.
using System;
using System.IO;
using System.Net.Sockets;
using System.Text;

namespace SqlServerStandIn
{
    static class TdsPacketType
    {
        public const byte SqlBatch = 1, Rpc = 3, Reply = 4, Attention = 6, TransactionManager = 14, Login7 = 16, PreLogin = 18;
    }

    sealed class TdsMessage
    {
        public byte Type;
        public byte Status;
        public byte[] Data;
    }

    sealed class TdsPacketReader
    {
        readonly Stream _stream;
        public TdsPacketReader(Stream stream) { _stream = stream; }

        /// <summary>Reads one whole message; null when the client has closed the connection.</summary>
        public TdsMessage Read()
        {
            var data = new MemoryStream();
            var header = new byte[8];
            TdsMessage message = null;
            while (true)
            {
                if (!ReadExactly(header, 8)) return null;
                int length = (header[2] << 8) | header[3];
                if (length < 8) throw new IOException("Bad TDS packet length " + length);
                var body = new byte[length - 8];
                if (!ReadExactly(body, body.Length)) return null;
                if (message == null) message = new TdsMessage { Type = header[0], Status = header[1] };
                data.Write(body, 0, body.Length);
                if ((header[1] & 0x01) != 0) break;
            }
            message.Data = data.ToArray();
            return message;
        }

        bool ReadExactly(byte[] buffer, int count)
        {
            int done = 0;
            while (done < count)
            {
                int n = _stream.Read(buffer, done, count - done);
                if (n <= 0) return false;
                done += n;
            }
            return true;
        }
    }

    /// <summary>Builds a reply message and sends it in packets of the negotiated size. Data is kept until
    /// Boundary() (between tokens and rows), so that a half-written token can be taken back with Rollback().</summary>
    sealed class TdsPacketWriter
    {
        readonly Stream _stream;
        readonly MemoryStream _buffer = new MemoryStream();
        byte _packetId = 1;
        long _sent;
        public int PacketSize = 4096;
        public ushort Spid;

        /// <summary>stream null: a scratch writer whose bytes are taken with ToArray().</summary>
        public TdsPacketWriter(Stream stream) { _stream = stream; }

        public void Byte(byte b) { _buffer.WriteByte(b); }
        public void Bytes(byte[] b) { _buffer.Write(b, 0, b.Length); }
        public void Bytes(byte[] b, int offset, int count) { _buffer.Write(b, offset, count); }
        public void UShort(int v) { Byte((byte)v); Byte((byte)(v >> 8)); }
        public void Int(int v) { Bytes(BitConverter.GetBytes(v)); }
        public void UInt(uint v) { Bytes(BitConverter.GetBytes(v)); }
        public void Long(long v) { Bytes(BitConverter.GetBytes(v)); }
        public void Unicode(string s) { Bytes(Encoding.Unicode.GetBytes(s)); }
        /// <summary>B_VARCHAR: byte count of characters, then UCS-2.</summary>
        public void BVarChar(string s) { s ??= ""; if (s.Length > 255) s = s.Substring(0, 255); Byte((byte)s.Length); Unicode(s); }
        /// <summary>US_VARCHAR: ushort count of characters, then UCS-2.</summary>
        public void USVarChar(string s) { s ??= ""; UShort(s.Length); Unicode(s); }

        public byte[] ToArray() => _buffer.ToArray();
        /// <summary>Position in the message, for Rollback() before the next Boundary().</summary>
        public long Mark => _sent + _buffer.Length;
        /// <summary>Takes back what was written since the mark, unless it was sent already.</summary>
        public void Rollback(long mark) { if (mark >= _sent) _buffer.SetLength(mark - _sent); }

        /// <summary>Sends the whole packets that are waiting.</summary>
        public void Boundary()
        {
            int chunk = PacketSize - 8;
            if (_buffer.Length <= chunk) return;
            byte[] data = _buffer.ToArray();
            int offset = 0;
            while (data.Length - offset > chunk)
            {
                SendPacket(data, offset, chunk, 0);
                offset += chunk;
            }
            _sent += offset;
            _buffer.SetLength(0);
            _buffer.Write(data, offset, data.Length - offset);
        }

        /// <summary>Sends the rest of the message with the end-of-message status.</summary>
        public void EndMessage()
        {
            Boundary();
            byte[] data = _buffer.ToArray();
            _buffer.SetLength(0);
            SendPacket(data, 0, data.Length, 1);
            _stream.Flush();
            _packetId = 1;
            _sent = 0;
        }

        void SendPacket(byte[] data, int offset, int count, byte status)
        {
            var packet = new byte[count + 8];
            packet[0] = TdsPacketType.Reply;
            packet[1] = status;
            packet[2] = (byte)(packet.Length >> 8);
            packet[3] = (byte)packet.Length;
            packet[4] = (byte)(Spid >> 8);
            packet[5] = (byte)Spid;
            packet[6] = _packetId++;
            Buffer.BlockCopy(data, offset, packet, 8, count);
            _stream.Write(packet, 0, packet.Length);
        }
    }

    /// <summary>Little-endian reader over a received message.</summary>
    sealed class TdsDataReader
    {
        public readonly byte[] Data;
        public int Pos;
        public TdsDataReader(byte[] data, int pos = 0) { Data = data; Pos = pos; }

        public bool AtEnd => Pos >= Data.Length;
        public byte Byte() { Need(1); return Data[Pos++]; }
        public byte[] Bytes(int n) { Need(n); var b = new byte[n]; Buffer.BlockCopy(Data, Pos, b, 0, n); Pos += n; return b; }
        public ushort UShort() { Need(2); var v = BitConverter.ToUInt16(Data, Pos); Pos += 2; return v; }
        public int Int() { Need(4); var v = BitConverter.ToInt32(Data, Pos); Pos += 4; return v; }
        public uint UInt() { Need(4); var v = BitConverter.ToUInt32(Data, Pos); Pos += 4; return v; }
        public long Long() { Need(8); var v = BitConverter.ToInt64(Data, Pos); Pos += 8; return v; }
        public ulong ULong() { Need(8); var v = BitConverter.ToUInt64(Data, Pos); Pos += 8; return v; }
        public string Unicode(int chars) { Need(chars * 2); var s = Encoding.Unicode.GetString(Data, Pos, chars * 2); Pos += chars * 2; return s; }
        public string BVarChar() { return Unicode(Byte()); }

        /// <summary>Skips ALL_HEADERS (TDS 7.2+: total length including itself).</summary>
        public void SkipAllHeaders()
        {
            int total = Int();
            Pos += total - 4;
        }

        void Need(int n)
        {
            if (Pos + n > Data.Length) throw new IOException("TDS message too short");
        }
    }
}
