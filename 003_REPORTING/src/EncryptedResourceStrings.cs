using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Text;

internal static class EncryptedResourceStrings
{
  private static readonly object cacheLock;
  private static Dictionary<int, string> cache;

  static EncryptedResourceStrings()
  {
    EncryptedResourceStrings.cacheLock = new object();
  }

  internal static string DecodeResourceString(int Key, int Start, int Length)
  {
    lock (EncryptedResourceStrings.cacheLock)
    {
      // Callers pass a masked key. The unmasked value is both the cache key and the Random seed,
      // so the same Key always yields the same string.
      int cacheKey = Key ^ 720960401;
      if (EncryptedResourceStrings.cache != null && EncryptedResourceStrings.cache.ContainsKey(cacheKey))
        return EncryptedResourceStrings.cache[cacheKey];
      // The whole resource is read on every cache miss. Only the decoded string is kept, not the
      // bytes.
      Assembly executingAssembly = Assembly.GetExecutingAssembly();
      Stream manifestResourceStream = executingAssembly.GetManifestResourceStream("d5dbe85c3773432eab779bdc56f5fcd8");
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
      // The start offset depends on the assembly's signing key. Re-signing with a different key
      // moves every offset, and an unsigned build uses the fixed mask below.
      byte[] publicKeyToken = executingAssembly.GetName().GetPublicKeyToken();
      if (publicKeyToken != null && publicKeyToken.Length == 8)
        offset ^= BitConverter.ToInt32(publicKeyToken, 0) ^ BitConverter.ToInt32(publicKeyToken, 4);
      else
        offset ^= 282954089;
      int length = Length ^ 1381160155;
      byte[] encoded = new byte[length];
      int target = 0;
      int source = offset;
      while (source < offset + length)
        encoded[target++] = resourceData[source++];
      byte[] keyStream = new byte[length];
      // The keystream has to repeat the one used when the text was stored, so it relies on Random
      // giving the same bytes for the same seed.
      new Random(cacheKey).NextBytes(keyStream);
      for (int index = 0; index < length; ++index)
        encoded[index] = (byte) ((uint) encoded[index] ^ (uint) keyStream[index]);
      // The bytes are UTF-16, two per character. For example, a length of 10 gives 5 characters.
      string text = Encoding.Unicode.GetString(encoded);
      if (EncryptedResourceStrings.cache == null)
        EncryptedResourceStrings.cache = new Dictionary<int, string>();
      EncryptedResourceStrings.cache.Add(cacheKey, text);
      return text;
    }
  }
}
