namespace TalviVan
{
    /// <summary>
    /// Turns a key, offset and length into text held in one embedded resource, and caches each
    /// result under its unmasked key.
    /// </summary>
    internal static class TempoStringDecoder8
    {
        private static readonly System.Object SyncRoot;
        private static System.Collections.Generic.Dictionary<int, string> Cache;
        static TempoStringDecoder8()
        {
            SyncRoot = new object();
        }
        internal static string DecodeResourceString(int Key, int Start, int Length)
        {
            // One lock covers lookup and decode, so two threads asking for one key never both
            // reach Cache.Add, which throws on a duplicate.
            lock (SyncRoot)
            {
                int resKey = Key ^ 574729947;
                if (Cache != null && Cache.ContainsKey(resKey))
                    return Cache[resKey];
                System.Reflection.Assembly assembly = System.Reflection.Assembly.GetExecutingAssembly();
                byte[] allBytes;
                using (System.IO.Stream stream = assembly.GetManifestResourceStream("9f68296f1d66400ab54d929e691b11aa"))
                {
                    allBytes = new byte[stream.Length];
                    stream.Read(allBytes, 0, System.Convert.ToInt32(stream.Length));
                }
                // The real offset depends on the assembly's public key token, so signing with
                // another key or none moves every offset.
                int skip = Start;
                byte[] publicKey = assembly.GetName().GetPublicKeyToken();
                if (publicKey != null && publicKey.Length == 8)
                {
                    int part1 = System.BitConverter.ToInt32(publicKey, 0);
                    int part2 = System.BitConverter.ToInt32(publicKey, 4);
                    skip ^= part1 ^ part2;
                }
                else
                {
                    skip ^= 808802524;
                }
                Length ^= 1523214794;
                byte[] buffer = new byte[Length];
                for (int i = 0, j = skip; j < skip + Length; i++, j++)
                {
                    buffer[i] = allBytes[j];
                }
                byte[] keySeed = new byte[Length];
                // Random seeded with the unmasked key gives the same pad for the same key each
                // run.
                System.Random rand = new System.Random(resKey);
                rand.NextBytes(keySeed);
                for (int i = 0; i < Length; i++)
                {
                    buffer[i] ^= keySeed[i];
                }
                // UTF-16 little-endian, two bytes per character: 10 bytes give five characters.
                string resString = System.Text.Encoding.Unicode.GetString(buffer);
                if (Cache == null)
                    Cache = new System.Collections.Generic.Dictionary<int, string>();
                Cache.Add(resKey, resString);
                return resString;
            }
        }
    }

}
