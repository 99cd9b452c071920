using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Text;

namespace REPORTING
{
  internal static class ReportMessageStrings
  {
    private static readonly object cacheLock;
    private static Dictionary<int, string> cache;

    static ReportMessageStrings()
    {
      ReportMessageStrings.cacheLock = new object();
    }

    internal static string DecodeMessageString(int Key, int Start, int Length)
    {
      lock (ReportMessageStrings.cacheLock)
      {
        // The unmasked key seeds the keystream and indexes the cache, so each distinct Key maps to
        // exactly one decoded message.
        int cacheKey = Key ^ 359649748;
        if (ReportMessageStrings.cache != null && ReportMessageStrings.cache.ContainsKey(cacheKey))
          return ReportMessageStrings.cache[cacheKey];
        // The whole embedded resource is read on every cache miss. Only the final string is
        // retained.
        Assembly executingAssembly = Assembly.GetExecutingAssembly();
        Stream manifestResourceStream = executingAssembly.GetManifestResourceStream("416c280147ce40c4ad27cb5d3a14e9bd");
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
        // With an 8-byte public key token, the offset mask comes from the token's two halves.
        // Changing the signing key therefore moves every offset, and unsigned builds use the
        // constant below.
        byte[] publicKeyToken = executingAssembly.GetName().GetPublicKeyToken();
        if (publicKeyToken != null && publicKeyToken.Length == 8)
          offset ^= BitConverter.ToInt32(publicKeyToken, 0) ^ BitConverter.ToInt32(publicKeyToken, 4);
        else
          offset ^= 2080564998;
        int length = Length ^ 482165359;
        byte[] encoded = new byte[length];
        int target = 0;
        int source = offset;
        while (source < offset + length)
          encoded[target++] = resourceData[source++];
        byte[] keyStream = new byte[length];
        // XOR with the same seeded Random stream that was used when encoding restores the original
        // bytes.
        new Random(cacheKey).NextBytes(keyStream);
        for (int index = 0; index < length; ++index)
          encoded[index] = (byte) ((uint) encoded[index] ^ (uint) keyStream[index]);
        // The bytes are interpreted as UTF-16. For example, a length of 8 gives 4 characters.
        string text = Encoding.Unicode.GetString(encoded);
        if (ReportMessageStrings.cache == null)
          ReportMessageStrings.cache = new Dictionary<int, string>();
        ReportMessageStrings.cache.Add(cacheKey, text);
        return text;
      }
    }
  }
}
