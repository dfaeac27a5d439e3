/*
 * Sends a request held in a CStream through a native library and turns its reply back into bytes
 * in the same buffer. Callers write a payload and call invoke, which stamps a header over bytes 0
 * to 11, XOR-masks the buffer with a clock-seeded keystream from getCipherByte, pushes it out byte
 * by byte, then pulls, unmasks and checks the reply.
 */
using System;
using System.Runtime.InteropServices;
using System.Security.Cryptography;

namespace com.cyvafen.api.support
{
    public abstract class CShellApiBase
    {
        public CShellApiBase()
        {
        }

        /// <summary>
        /// Returns 0 on success, the native status if it is nonzero, 2 when the reply length is -1,
        /// 3 on any exception and 4 when the check value differs; on success Pos is 20, at the
        /// start of the reply payload.
        /// </summary>
        protected int invoke(CStream stream)
        {
            try
            {
                int count = stream.Pos;
                long cipher = getRandom64() ^ 203006676005420L;
                stream.Pos = 0;
                stream.writeInt(count);
                stream.writeLong(cipher ^ 6752134672238089116L);
                for (int i = 0; i < count; i++)
                    stream.Buf[i] ^= getCipherByte(cipher + i);
                for (int i = 0; i < count; i++)
                    CShellApiNatives.f2(i, stream.Buf[i]);
                int result = CShellApiNatives.f0();
                if (result != 0)    // license failure
                    return result;
                else
                {
                    stream.Pos = 0;
                    for (int i = 0; i < 4; i++)
                        stream.Buf[i] = (byte)CShellApiNatives.f1(i);
                    count = stream.readInt();
                    if (count == -1) // type failure
                        return 2;
                    else
                    {
                        for (int i = 0; i < count; i++)
                            stream.Buf[i] = (byte)CShellApiNatives.f1(i);
                        // The reply carries its own key mask in bytes 4 to 11, read before
                        // unmasking; after unmasking, bytes 12 to 19 hold the check value.
                        long cipher1 = cipher ^ stream.readLong();
                        for (int i = 0; i < count; i++)
                            stream.Buf[i] ^= getCipherByte(cipher1 + i);
                        if (stream.readLong() != (cipher ^ 898763339717733289L))
                            return 4;   // MAC failure
                    }
                }
            }
            catch (Exception)
            {
                return 3;   // exception failure
            }
            return 0;   // success
        }

        protected static long getRandom64()
        {
            System.Runtime.InteropServices.ComTypes.FILETIME ft;
            CShellApiNatives.GetSystemTimeAsFileTime(out ft);
            // Masking the low half stops the signed int from sign-extending over the high half.
            long value = ft.dwLowDateTime & 0xFFFFFFFFL | (long)ft.dwHighDateTime << 32;
            return value;
        }

        protected static byte getCipherByte(long key)
        {
            // Each keystream byte is the XOR of six table entries picked by the key modulo six
            // different primes.
            int cipher = CShellApiSupportTables.TABLE_967[(int)(key % 967L)];
            cipher ^= CShellApiSupportTables.TABLE_971[(int)(key % 971L)];
            cipher ^= CShellApiSupportTables.TABLE_977[(int)(key % 977L)];
            cipher ^= CShellApiSupportTables.TABLE_983[(int)(key % 983L)];
            cipher ^= CShellApiSupportTables.TABLE_991[(int)(key % 991L)];
            cipher ^= CShellApiSupportTables.TABLE_997[(int)(key % 997L)];
            return (byte)cipher;
        }
    }
}
