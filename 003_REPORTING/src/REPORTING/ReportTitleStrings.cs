using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Text;

namespace REPORTING
{
  internal static class ReportTitleStrings
  {
    private static Dictionary<int, string> cache;
    /// <summary>
    /// The lock object is created inline, so it exists before the first call takes the lock.
    /// </summary>
    private static readonly object cacheLock = new object();

    internal static string DecodeTitleString(int Key, int Start, int Length)
    {
      lock (ReportTitleStrings.cacheLock)
      {
        // The unmasked key is both the cache key and the Random seed. A cached title is returned
        // without touching the resource.
        int cacheKey = Key ^ 367173664;
        if (ReportTitleStrings.cache != null && ReportTitleStrings.cache.ContainsKey(cacheKey))
          return ReportTitleStrings.cache[cacheKey];
        // The full resource is loaded again for every uncached key, and only the decoded title is
        // kept.
        Assembly executingAssembly = Assembly.GetExecutingAssembly();
        Stream manifestResourceStream = executingAssembly.GetManifestResourceStream("7c2afdcfb06342dcaf627ef5c566679f");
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
        // The offset mask depends on the signing key's token, so re-signing changes where every
        // title is read from. An unsigned assembly uses the fixed mask below.
        byte[] publicKeyToken = executingAssembly.GetName().GetPublicKeyToken();
        if (publicKeyToken != null && publicKeyToken.Length == 8)
          offset ^= BitConverter.ToInt32(publicKeyToken, 0) ^ BitConverter.ToInt32(publicKeyToken, 4);
        else
          offset ^= 1725828319;
        int length = Length ^ 607646284;
        byte[] encoded = new byte[length];
        int target = 0;
        int source = offset;
        while (source < offset + length)
          encoded[target++] = resourceData[source++];
        byte[] keyStream = new byte[length];
        // The seeded Random must reproduce the exact keystream used at encoding for the XOR to
        // undo itself.
        new Random(cacheKey).NextBytes(keyStream);
        for (int index = 0; index < length; ++index)
          encoded[index] = (byte) ((uint) encoded[index] ^ (uint) keyStream[index]);
        // The text is UTF-16 with two bytes per character. A length of 14 yields 7 characters.
        string text = Encoding.Unicode.GetString(encoded);
        if (ReportTitleStrings.cache == null)
          ReportTitleStrings.cache = new Dictionary<int, string>();
        ReportTitleStrings.cache.Add(cacheKey, text);
        return text;
      }
    }
  }
}
