/*
 * Holds a fixed 64 KiB buffer with one cursor, Pos, shared by the write and read methods, so
 * callers reset Pos between writing and reading. Multi-byte values are little-endian, and strings
 * and byte arrays carry a 4-byte length prefix; nothing checks bounds, so running past SIZE
 * throws.
 */
namespace com.cyvafen.api.support
{
    public sealed class CStream
    {
        public const int SIZE = 65536;
        public byte[] Buf;
        public int Pos;

        public CStream()
        {
            Buf = new byte[SIZE];
            Pos = 0;
        }

        public void writeByte(int value)
        {
            byte[] buf = Buf;
            int pos = Pos;
            Pos = pos + 1;
            buf[pos] = (byte)value;
        }

        public void writeBool(bool value)
        {
            writeByte(value ? 1 : 0);
        }

        public void writeInt(int value)
        {
            // Little-endian: 513 is written as 01 02 00 00.
            for (int i = 0; i < 32; i += 8)
                writeByte((int)(value >> i & 0xFF));
        }

        public void writeLong(long value)
        {
            for (int i = 0; i < 64; i += 8)
                writeByte((int)(value >> i & 0xFFL));
        }

        public void writeString(string value)
        {
            // Only the low 8 bits of each char are stored, so readString restores only characters
            // up to 255.
            int n = value.Length;
            writeInt(n);
            for (int i = 0; i < n; i++)
                writeByte(value[i]);
        }

        public void writeBytes(byte[] bytes, int count)
        {
            writeInt(count);
            for (int i = 0; i < count; i++)
                writeByte(bytes[i]);
        }

        public int readByte()
        {
            byte[] buf = Buf;
            int pos = Pos;
            Pos = pos + 1;
            return buf[pos] & 0xFF;
        }

        public bool readBool()
        {
            return readByte() != 0;
        }

        public int readInt()
        {
            int value = 0;
            for (int i = 0; i < 32; i += 8)
                value |= readByte() << i;
            return value;
        }

        public long readLong()
        {
            long value = 0L;
            // The cast comes before the shift because an int shift uses only the low five bits of
            // the count, so shifting by 32 or more would wrap.
            for (int i = 0; i < 64; i += 8)
                value |= (long)readByte() << i;
            return value;
        }

        public string readString()
        {
            int n = readInt();
            char[] chars = new char[n];
            for (int i = 0; i < n; i++)
                chars[i] = (char)readByte();
            return new string(chars);
        }

        /// <summary>
        /// The target array must be at least n long; the count read is returned.
        /// </summary>
        public int readBytes(byte[] bytes)
        {
            int n = readInt();
            for (int i = 0; i < n; i++)
                bytes[i] = (byte)readByte();
            return n;
        }
    }
}
