/*
 * Computes an 8-bit CRC with polynomial 0xD5, initial value 0 and no final XOR; the static
 * constructor fills a 256-entry lookup table before first use, and strings are checksummed as
 * their UTF-8 bytes.
 */
namespace GARDENOR.cLanguage
{
    /// <summary>
    /// CRC-8
    /// </summary>
    public static class Crc8
    {
        private static byte[] table;
        private const byte poly = 0xD5;

        public static byte ComputeChecksum(string str)
        {
            return ComputeChecksum(System.Text.UTF8Encoding.UTF8.GetBytes(str));
        }

        public static byte ComputeChecksum(params byte[] bytes)
        {
            byte crc = 0;
            // Null or empty input returns the initial 0.
            if (bytes != null && bytes.Length > 0)
            {
                foreach (byte b in bytes)
                {
                    // XORing the byte into the running CRC and looking up the result replaces
                    // eight shift steps per byte.
                    crc = table[crc ^ b];
                }
            }
            return crc;
        }

        static Crc8()
        {
            table = new byte[256];

            for (int i = 0; i < 256; i++)
            {
                int curByte = i;
                for (int j = 0; j < 8; j++)
                {
                    if ((curByte & 0x80) != 0)
                    {
                        curByte = (curByte << 1) ^ poly;
                    }
                    else
                    {
                        curByte <<= 1;
                    }
                }
                // Bits shifted past bit 7 stay in the int, but only bit 7 steers the loop and the
                // cast drops the rest.
                table[i] = (byte)curByte;
            }
        }
    }
}
