/*
 * Decodes strings with the same steps as PrimaryStringDecoder, but with its own resource,
 * constants, lock and cache, so its keys never share entries with that class. A call derives a
 * cache key and returns cached text on a hit. On a miss it XORs the start and length to find a
 * slice of the embedded resource. It unmasks that slice with bytes from a Random seeded by the
 * cache key and reads the bytes as UTF-16.
 */
using System;
using System.Collections.Generic;
using System.Text;

namespace Tempo_API_Contpaq.Model
{
    internal static class SecondaryStringDecoder
    {
        private static readonly object syncRoot = new object();

        internal static string DecodeSecondaryString(int Key, int Start, int Length)
        {
            string result;
            // Holding the lock over lookup and insert keeps concurrent misses on one key from
            // calling Add twice, which would throw.
            lock (syncRoot)
            {
                int cacheKey = Key ^ 557515401;
                if (cache != null && cache.ContainsKey(cacheKey))
                    return cache[cacheKey];
                System.Reflection.Assembly assembly = System.Reflection.Assembly.GetExecutingAssembly();
                byte[] data;
                using (System.IO.Stream stream = assembly.GetManifestResourceStream("9d98bf784f13492a8ffbcc7cd2be3ae0"))
                {
                    data = new byte[stream.Length];
                    stream.Read(data, 0, System.Convert.ToInt32(stream.Length));
                }
                int offset = Start;
                byte[] token = assembly.GetName().GetPublicKeyToken();
                // When the assembly carries no 8-byte public key token, a fixed constant replaces
                // the token-derived XOR.
                if (token != null && token.Length == 8)
                {
                    int low = System.BitConverter.ToInt32(token, 0);
                    int high = System.BitConverter.ToInt32(token, 4);
                    offset ^= low ^ high;
                }
                else
                    offset ^= 1063377996;
                int length = Length ^ 1441078247;
                byte[] buffer = new byte[length];
                int position = 0;
                // If the offset or length falls outside the resource bytes, this copy throws
                // IndexOutOfRangeException.
                for (int index = offset; index < offset + length; index++)
                    buffer[position++] = data[index];
                byte[] mask = new byte[length];
                // The same seed always yields the same mask bytes, so the XOR below reproduces the
                // stored text for that key.
                Random random = new Random(cacheKey);
                random.NextBytes(mask);
                for (int i = 0; i < length; i++)
                    buffer[i] ^= mask[i];
                string text = Encoding.Unicode.GetString(buffer);
                if (cache == null)
                    cache = new Dictionary<int, string>();
                cache.Add(cacheKey, text);
                result = text;
            }
            return result;
        }

        private static Dictionary<int, string> cache;
    }
}
