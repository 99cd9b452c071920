/*
 * Returns a text string decoded from an embedded resource for a given key, start and length, and
 * caches the result per key. Under one lock it derives a cache key and returns cached text on a
 * hit. On a miss it reads the whole resource and XORs the start and length to get a byte slice. It
 * then XORs that slice with bytes from a Random seeded by the cache key and reads the result as
 * UTF-16.
 */
using System;
using System.Collections.Generic;
using System.Text;

namespace Tempo_API_Contpaq.Model
{
    internal static class PrimaryStringDecoder
    {
        private static readonly object syncRoot;

        static PrimaryStringDecoder()
        {
            syncRoot = new object();
        }

        internal static string DecodePrimaryString(int Key, int Start, int Length)
        {
            string result;
            // The lock covers both the lookup and the Add, so two threads missing on the same key
            // can't both insert it; a second Add would throw.
            lock (syncRoot)
            {
                int cacheKey = Key ^ 312956863;
                if (cache != null && cache.ContainsKey(cacheKey))
                    return cache[cacheKey];
                System.Reflection.Assembly assembly = System.Reflection.Assembly.GetExecutingAssembly();
                byte[] data;
                using (System.IO.Stream stream = assembly.GetManifestResourceStream("f4a9e8b1abb34cc2b6b76a6f68cddd5b"))
                {
                    data = new byte[stream.Length];
                    stream.Read(data, 0, System.Convert.ToInt32(stream.Length));
                }
                int offset = Start;
                byte[] token = assembly.GetName().GetPublicKeyToken();
                // A signed assembly's 8-byte token supplies the XOR for the offset, so signing
                // with a different key moves every computed offset.
                if (token != null && token.Length == 8)
                {
                    int low = System.BitConverter.ToInt32(token, 0);
                    int high = System.BitConverter.ToInt32(token, 4);
                    offset ^= low ^ high;
                }
                else
                    offset ^= 1634477462;
                int length = Length ^ 661203842;
                byte[] buffer = new byte[length];
                int position = 0;
                // The slice has to lie inside the resource, otherwise the copy throws
                // IndexOutOfRangeException.
                for (int index = offset; index < offset + length; index++)
                    buffer[position++] = data[index];
                byte[] mask = new byte[length];
                // Seeding Random with the cache key gives the same mask for the same key, which
                // lets the XOR restore the stored bytes.
                Random random = new Random(cacheKey);
                random.NextBytes(mask);
                for (int i = 0; i < length; i++)
                    buffer[i] ^= mask[i];
                // Encoding.Unicode reads little-endian UTF-16, two bytes per character, so an odd
                // length leaves a trailing partial character.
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
