using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Text;

internal static class ResourceTextDecoder
{
  private static readonly object cacheLock;
  private static Dictionary<int, string> cache;

  static ResourceTextDecoder()
  {
    ResourceTextDecoder.cacheLock = new object();
  }

  internal static string DecodeResourceText(int Key, int Start, int Length)
  {
    lock (ResourceTextDecoder.cacheLock)
    {
      // The unmasked key serves as both the cache key and the Random seed. Equal keys therefore
      // always decode to the same cached text.
      int cacheKey = Key ^ 835292360;
      if (ResourceTextDecoder.cache != null && ResourceTextDecoder.cache.ContainsKey(cacheKey))
        return ResourceTextDecoder.cache[cacheKey];
      // The full resource is loaded again on each miss, and only the resulting string is cached.
      Assembly executingAssembly = Assembly.GetExecutingAssembly();
      Stream manifestResourceStream = executingAssembly.GetManifestResourceStream("41a9959b0ec343e6b29f5116d17df6c7");
      byte[] resourceData;
      try
      {
        resourceData = new byte[manifestResourceStream.Length];
        manifestResourceStream.Read(resourceData, 0, Convert.ToInt32(manifestResourceStream.Length));
      }
      finally
      {
        if (manifestResourceStream != null)
          manifestResourceStream.Dispose();
      }
      int offset = Start;
      // A signed assembly takes its offset mask from its public key token, so changing the signing
      // key shifts every offset. An unsigned build uses the constant below.
      byte[] publicKeyToken = executingAssembly.GetName().GetPublicKeyToken();
      if (publicKeyToken != null && publicKeyToken.Length == 8)
        offset ^= BitConverter.ToInt32(publicKeyToken, 0) ^ BitConverter.ToInt32(publicKeyToken, 4);
      else
        offset ^= 371858856;
      int length = Length ^ 795266411;
      byte[] encoded = new byte[length];
      int target = 0;
      int source = offset;
      while (source < offset + length)
        encoded[target++] = resourceData[source++];
      byte[] keyStream = new byte[length];
      // Decoding depends on Random producing the same byte sequence for a seed as it did when the
      // text was encoded.
      new Random(cacheKey).NextBytes(keyStream);
      for (int index = 0; index < length; ++index)
        encoded[index] = (byte) ((uint) encoded[index] ^ (uint) keyStream[index]);
      // The result is UTF-16, so 2 bytes make one character. A length of 12 gives 6 characters.
      string text = Encoding.Unicode.GetString(encoded);
      if (ResourceTextDecoder.cache == null)
        ResourceTextDecoder.cache = new Dictionary<int, string>();
      ResourceTextDecoder.cache.Add(cacheKey, text);
      return text;
    }
  }
}
