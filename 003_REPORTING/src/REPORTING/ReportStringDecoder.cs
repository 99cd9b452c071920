/*
 * Decodes a string from an embedded resource given a key, start and length, and caches it per key
 * under a lock. The offset is Start XORed with both halves of the public key token, or with a
 * constant when there is no token; the byte count is Length XORed with a constant. The copied
 * bytes are unmasked with a Random sequence seeded by the cache key and read as UTF-16.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Text;

namespace REPORTING
{
  internal static class ReportStringDecoder
  {
    private static readonly object syncRoot = new object();
    private static Dictionary<int, string> cache;

    internal static string DecodeString(int Key, int Start, int Length)
    {
      lock (syncRoot)
      {
        int cacheKey = Key ^ 822413418;
        if (cache != null && cache.ContainsKey(cacheKey))
          return cache[cacheKey];
        Assembly executingAssembly = Assembly.GetExecutingAssembly();
        byte[] buffer;
        using (Stream manifestResourceStream = executingAssembly.GetManifestResourceStream("595f27f0c773476fa3285d65fb1d0fc5"))
        {
          buffer = new byte[manifestResourceStream.Length];
          manifestResourceStream.Read(buffer, 0, Convert.ToInt32(manifestResourceStream.Length));
        }
        int offset = Start;
        byte[] publicKeyToken = executingAssembly.GetName().GetPublicKeyToken();
        if (publicKeyToken != null && publicKeyToken.Length == 8)
        {
          int tokenLow = BitConverter.ToInt32(publicKeyToken, 0);
          int tokenHigh = BitConverter.ToInt32(publicKeyToken, 4);
          offset = offset ^ tokenLow ^ tokenHigh;
        }
        else
          offset ^= 1387067186;
        int byteCount = Length ^ 2008534393;
        byte[] encodedBytes = new byte[byteCount];
        int targetIndex = 0;
        for (int sourceIndex = offset; sourceIndex < offset + byteCount; ++sourceIndex)
          encodedBytes[targetIndex++] = buffer[sourceIndex];
        byte[] maskBytes = new byte[byteCount];
        // Seeding with the cache key makes the mask repeatable: the same Key gives the same mask
        // bytes on the same runtime.
        Random random = new Random(cacheKey);
        random.NextBytes(maskBytes);
        for (int index = 0; index < byteCount; ++index)
          encodedBytes[index] ^= maskBytes[index];
        string str = Encoding.Unicode.GetString(encodedBytes);
        if (cache == null)
          cache = new Dictionary<int, string>();
        cache.Add(cacheKey, str);
        return str;
      }
    }
  }
}
