/*
 * Decodes strings kept masked in an embedded resource, one per integer key, and caches them in a
 * lock-guarded static dictionary. The key, start and length arguments are each XORed with fixed
 * values. The start is also XORed with the public key token, so the assembly's signing state
 * affects where the bytes are read. The bytes are unmasked with a Random seeded by the cache key,
 * then decoded as UTF-16.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Text;

internal static class ResourceStringDecoder
{
  private static readonly object syncRoot = new object();
  private static Dictionary<int, string> cache;

  internal static string DecodeString(int Key, int Start, int Length)
  {
    lock (syncRoot)
    {
      int cacheKey = Key ^ 1268837752;
      if (cache != null && cache.ContainsKey(cacheKey))
        return cache[cacheKey];
      Assembly executingAssembly = Assembly.GetExecutingAssembly();
      byte[] resourceData;
      using (Stream manifestResourceStream = executingAssembly.GetManifestResourceStream("98a2c81e94fc44bd9fbc63a4f4bd06d6"))
      {
        resourceData = new byte[manifestResourceStream.Length];
        manifestResourceStream.Read(resourceData, 0, Convert.ToInt32(manifestResourceStream.Length));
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
        offset ^= 1913772339;
      int byteCount = Length ^ 280995901;
      byte[] encodedBytes = new byte[byteCount];
      int targetIndex = 0;
      for (int sourceIndex = offset; sourceIndex < offset + byteCount; ++sourceIndex)
        encodedBytes[targetIndex++] = resourceData[sourceIndex];
      byte[] maskBytes = new byte[byteCount];
      // The mask depends only on the cache key and the byte count, so the stored bytes decode
      // correctly only with the same Random implementation that produced the mask.
      Random random = new Random(cacheKey);
      random.NextBytes(maskBytes);
      for (int index = 0; index < byteCount; ++index)
        encodedBytes[index] ^= maskBytes[index];
      string str = Encoding.Unicode.GetString(encodedBytes);
      if (cache == null)
        cache = new Dictionary<int, string>();
      // Add cannot meet a duplicate key here, because the lookup and the insert both happen inside
      // the same lock.
      cache.Add(cacheKey, str);
      return str;
    }
  }
}
