/*
 * Returns a string for an integer key by reading bytes from an embedded resource. Each result is
 * kept in a static cache guarded by one lock, so each key is decoded once per process. On a miss
 * it loads the whole resource, turns Start into a byte offset using the assembly's public key
 * token, and turns Length into a byte count. It then copies that slice, XORs it with bytes from a
 * Random seeded by the cache key, and reads the result as UTF-16.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Text;

namespace REPORTING
{
  internal static class ReportLabelDecoder
  {
    private static readonly object syncRoot = new object();
    private static Dictionary<int, string> cache;

    internal static string DecodeString(int Key, int Start, int Length)
    {
      lock (syncRoot)
      {
        int cacheKey = Key ^ 569239790;
        string val;
        if (cache != null && cache.ContainsKey(cacheKey))
        {
          val = cache[cacheKey];
        }
        else
        {
          Assembly executingAssembly = Assembly.GetExecutingAssembly();
          byte[] buffer;
          using (Stream manifestResourceStream = executingAssembly.GetManifestResourceStream("5a42bc6f55ba48f493829bdf83ffd3af"))
          {
            buffer = new byte[manifestResourceStream.Length];
            manifestResourceStream.Read(buffer, 0, Convert.ToInt32(manifestResourceStream.Length));
          }
          int offset = Start;
          byte[] publicKeyToken = executingAssembly.GetName().GetPublicKeyToken();
          // Without an 8-byte token, as for an unsigned assembly, a fixed constant is used
          // instead, so signing with a different key moves every offset.
          if (publicKeyToken != null && publicKeyToken.Length == 8)
          {
            int tokenLow = BitConverter.ToInt32(publicKeyToken, 0);
            int tokenHigh = BitConverter.ToInt32(publicKeyToken, 4);
            offset = offset ^ tokenLow ^ tokenHigh;
          }
          else
            offset ^= 987883169;
          int byteCount = Length ^ 1478030231;
          byte[] encodedBytes = new byte[byteCount];
          int targetIndex = 0;
          for (int sourceIndex = offset; sourceIndex < offset + byteCount; ++sourceIndex)
            encodedBytes[targetIndex++] = buffer[sourceIndex];
          byte[] maskBytes = new byte[byteCount];
          new Random(cacheKey).NextBytes(maskBytes);
          for (int index = 0; index < byteCount; ++index)
            encodedBytes[index] ^= maskBytes[index];
          val = Encoding.Unicode.GetString(encodedBytes);
          if (cache == null)
            cache = new Dictionary<int, string>();
          cache.Add(cacheKey, val);
        }
        return val;
      }
    }
  }
}
