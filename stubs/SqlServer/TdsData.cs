// Stand-in for SQL Server: writing TDS tokens and reading RPC parameter values (MS-TDS, little
// endian) for the types SqlClient sends 003's parameters as.
using System.Text;

namespace SqlServerStub
{
    public class TdsWriter
    {
        private readonly MemoryStream data = new MemoryStream();

        public int Length { get { return (int)data.Length; } }

        public byte[] ToArray() { return data.ToArray(); }

        public TdsWriter Byte(byte value) { data.WriteByte(value); return this; }

        public TdsWriter Bytes(byte[] value) { data.Write(value, 0, value.Length); return this; }

        public TdsWriter Short(int value) { return Bytes(BitConverter.GetBytes((ushort)value)); }

        public TdsWriter BigEndianShort(int value) { return Byte((byte)(value >> 8)).Byte((byte)value); }

        public TdsWriter Int(int value) { return Bytes(BitConverter.GetBytes(value)); }

        public TdsWriter Long(long value) { return Bytes(BitConverter.GetBytes(value)); }

        /// <summary>DATETIME: days since 1900-01-01, then 1/300 seconds since midnight.</summary>
        public TdsWriter DateTime(System.DateTime value)
        {
            int days = (value.Date - new System.DateTime(1900, 1, 1)).Days;
            long ticks = (long)Math.Round(value.TimeOfDay.TotalMilliseconds * 0.3);
            return Int(days).Int((int)Math.Min(ticks, 25919999));
        }

        public TdsWriter EnvChange(byte type, byte[] newValue, byte[] oldValue)
        {
            return Byte(0xE3).Short(1 + newValue.Length + oldValue.Length).Byte(type).Bytes(newValue).Bytes(oldValue);
        }
    }

    public class TdsReader
    {
        private readonly byte[] data;
        private int position;

        public TdsReader(byte[] data, int position)
        {
            this.data = data;
            this.position = position;
        }

        public bool More { get { return position < data.Length; } }

        public byte Peek() { return data[position]; }

        public byte Byte() { return data[position++]; }

        public byte[] Bytes(int count)
        {
            byte[] value = new byte[count];
            Array.Copy(data, position, value, 0, count);
            position += count;
            return value;
        }

        public int UShort() { return BitConverter.ToUInt16(Bytes(2), 0); }

        public int Int() { return BitConverter.ToInt32(Bytes(4), 0); }

        public long Long() { return BitConverter.ToInt64(Bytes(8), 0); }

        public string Ucs2(int characters) { return Encoding.Unicode.GetString(Bytes(characters * 2)); }

        /// <summary>A TYPE_INFO and the value after it; null for a NULL value.</summary>
        public object TypedValue()
        {
            byte type = Byte();
            switch (type)
            {
                case 0x30: return (long)Byte();
                case 0x32: return (long)Byte();
                case 0x34: return (long)BitConverter.ToInt16(Bytes(2), 0);
                case 0x38: return (long)Int();
                case 0x7F: return Long();
                case 0x3E: return BitConverter.ToDouble(Bytes(8), 0);
                case 0x3D: return DateTime(8);
                case 0x26:
                case 0x68:
                case 0x6D:
                case 0x6F:
                    {
                        Byte();
                        int length = Byte();
                        if (length == 0) return null;
                        if (type == 0x6F) return DateTime(length);
                        if (type == 0x6D) return length == 4 ? BitConverter.ToSingle(Bytes(4), 0) : BitConverter.ToDouble(Bytes(8), 0);
                        byte[] value = Bytes(length);
                        return length == 1 ? value[0] : length == 2 ? BitConverter.ToInt16(value, 0) : length == 4 ? BitConverter.ToInt32(value, 0) : BitConverter.ToInt64(value, 0);
                    }
                case 0xA5:
                case 0xAD:
                case 0xA7:
                case 0xAF:
                case 0xE7:
                case 0xEF:
                    {
                        int maxLength = UShort();
                        if (type != 0xA5 && type != 0xAD)
                            Bytes(5);
                        byte[] value = maxLength == 0xFFFF ? PartiallyLengthPrefixed() : VariableLength();
                        if (value == null || type == 0xA5 || type == 0xAD) return value;
                        // Varchar and char values are decoded as UTF-8, whatever the collation
                        // skipped above. SQL Server uses the collation's code page.
                        return type == 0xE7 || type == 0xEF ? Encoding.Unicode.GetString(value) : Encoding.UTF8.GetString(value);
                    }
                default:
                    // Other parameter types, such as decimal, money or uniqueidentifier, are
                    // refused here, while SQL Server accepts them.
                    throw new NotSupportedException("Parameter type 0x" + type.ToString("X2") + " is not supported");
            }
        }

        private object DateTime(int length)
        {
            if (length == 4)
                return new System.DateTime(1900, 1, 1).AddDays(UShort()).AddMinutes(UShort());
            int days = Int();
            uint ticks = BitConverter.ToUInt32(Bytes(4), 0);
            return new System.DateTime(1900, 1, 1).AddDays(days).AddMilliseconds(Math.Round(ticks / 0.3));
        }

        private byte[] VariableLength()
        {
            int length = UShort();
            return length == 0xFFFF ? null : Bytes(length);
        }

        private byte[] PartiallyLengthPrefixed()
        {
            if (Long() == -1)
                return null;
            MemoryStream value = new MemoryStream();
            int chunk;
            while ((chunk = Int()) > 0)
                value.Write(Bytes(chunk), 0, chunk);
            return value.ToArray();
        }
    }
}
