/*
 * Maps an integer key to a string stored masked in an embedded resource, caching results in a
 * static dictionary under a lock. A miss reads the resource into memory and XORs Start with the
 * public key token halves, or with a constant if there is no token, to get the offset. It XORs
 * Length with a constant to get the byte count, then unmasks the slice with seeded Random bytes
 * and decodes it as UTF-16.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Text;

namespace REPORTING
{
  internal static class ReportTextDecoder
  {
    private static Dictionary<int, string> cache;
    private static readonly object syncRoot = new object();
    internal static string DecodeString(int Key, int Start, int Length)
    {
        lock (syncRoot)
        {
          int key = Key ^ 1445136509;
          string str1;
          if (cache != null && cache.ContainsKey(key))
          {
            str1 = cache[key];
          }
          else
          {
            Assembly executingAssembly = Assembly.GetExecutingAssembly();
            byte[] buffer;
            using (Stream manifestResourceStream = executingAssembly.GetManifestResourceStream("21ce70fc9a044696a77edc4ed437b68a"))
            {
              buffer = new byte[manifestResourceStream.Length];
              manifestResourceStream.Read(buffer, 0, Convert.ToInt32(manifestResourceStream.Length));
            }
            int start = Start;
            byte[] publicKeyToken = executingAssembly.GetName().GetPublicKeyToken();
            if (publicKeyToken != null && publicKeyToken.Length == 8)
            {
              int tokenLow = BitConverter.ToInt32(publicKeyToken, 0);
              int tokenHigh = BitConverter.ToInt32(publicKeyToken, 4);
              start = start ^ tokenLow ^ tokenHigh;
            }
            else
              start ^= 1006965106;
            int length = Length ^ 395414335;
            byte[] encodedBytes = new byte[length];
            int targetIndex = 0;
            // The slice must lie inside the buffer: an offset or length that runs past its end
            // throws IndexOutOfRangeException, and a negative derived length already throws when
            // the array above is allocated.
            for (int sourceIndex = start; sourceIndex < start + length; ++sourceIndex)
              encodedBytes[targetIndex++] = buffer[sourceIndex];
            byte[] maskBytes = new byte[length];
            Random random = new Random(key);
            random.NextBytes(maskBytes);
            for (int index = 0; index < length; ++index)
              encodedBytes[index] ^= maskBytes[index];
            // Each UTF-16 character takes two bytes, so a derived length of 10 yields a
            // five-character string.
            string str2 = Encoding.Unicode.GetString(encodedBytes);
            if (cache == null)
              cache = new Dictionary<int, string>();
            cache.Add(key, str2);
            str1 = str2;
          }
          return str1;
        }
    }
  }
}
