using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Text;

namespace REPORTING
{
  internal static class ReportLabelStrings
  {
    private static readonly object cacheLock;
    private static Dictionary<int, string> cache;

    static ReportLabelStrings()
    {
      ReportLabelStrings.cacheLock = new object();
    }

    internal static string DecodeLabelString(int Key, int Start, int Length)
    {
      lock (ReportLabelStrings.cacheLock)
      {
        // The unmasked Key is used twice, as the cache entry key and as the keystream seed. A
        // repeat call returns the cached text without reading the resource.
        int cacheKey = Key ^ 1787424981;
        if (ReportLabelStrings.cache != null && ReportLabelStrings.cache.ContainsKey(cacheKey))
          return ReportLabelStrings.cache[cacheKey];
        // The entire resource stream is read for each uncached key. The bytes are discarded after
        // decoding.
        Assembly executingAssembly = Assembly.GetExecutingAssembly();
        Stream manifestResourceStream = executingAssembly.GetManifestResourceStream("91581f8dba3b4c74b7f78090096434da");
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
        // A strong-name token of 8 bytes gives the offset mask. Re-signing with another key makes
        // every stored offset point elsewhere. Without a token, a fixed mask applies.
        byte[] publicKeyToken = executingAssembly.GetName().GetPublicKeyToken();
        if (publicKeyToken != null && publicKeyToken.Length == 8)
          offset ^= BitConverter.ToInt32(publicKeyToken, 0) ^ BitConverter.ToInt32(publicKeyToken, 4);
        else
          offset ^= 1508409723;
        int length = Length ^ 67534590;
        byte[] encoded = new byte[length];
        int target = 0;
        int source = offset;
        while (source < offset + length)
          encoded[target++] = resourceData[source++];
        byte[] keyStream = new byte[length];
        // The same seed must produce the same bytes as when the data was written, because XOR with
        // an identical stream restores the original.
        new Random(cacheKey).NextBytes(keyStream);
        for (int index = 0; index < length; ++index)
          encoded[index] = (byte) ((uint) encoded[index] ^ (uint) keyStream[index]);
        // The text is read as UTF-16, two bytes per character. A length of 20 yields 10
        // characters.
        string text = Encoding.Unicode.GetString(encoded);
        if (ReportLabelStrings.cache == null)
          ReportLabelStrings.cache = new Dictionary<int, string>();
        ReportLabelStrings.cache.Add(cacheKey, text);
        return text;
      }
    }
  }
}
