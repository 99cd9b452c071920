/*
 * Decodes strings stored in an embedded resource by XOR-ing a slice of its bytes with a seeded
 * pseudo-random key stream and reading the result as UTF-16 text. DecodeString holds a lock for
 * its whole body. On a cache miss it reads the entire resource, copies the requested bytes,
 * unmasks them and caches the string, so later calls with the same Key return the stored value.
 */
namespace TempoMantenimiento.My {
    using System;
    
    
    internal static class EmbeddedStrings {

        /// <summary>
        /// Guards Cache and the whole decode path; entered before the try and released in the
        /// finally block.
        /// </summary>
        private static readonly object SyncRoot = new object();

        /// <summary>
        /// Created lazily on the first miss and keyed by the masked Key from the next step, not by
        /// Key itself.
        /// </summary>
        private static System.Collections.Generic.Dictionary<int, string> Cache;

        internal static string DecodeString(int Key, int Start, int Length) {
            System.Threading.Monitor.Enter(SyncRoot);
            try {
                int cacheKey = (Key ^ 1959237137);
                if (((Cache != null) 
                            && Cache.ContainsKey(cacheKey))) {
                    return Cache[cacheKey];
                }
                System.Reflection.Assembly assembly = System.Reflection.Assembly.GetExecutingAssembly();
                byte[] resourceData;
                using (System.IO.Stream stream = assembly.GetManifestResourceStream("eae09720cb7d4f95a32f7c4a135a2e28")) {
                    resourceData = new byte[stream.Length];
                    stream.Read(resourceData, 0, System.Convert.ToInt32(stream.Length));
                }
                int offset = Start;
                // The start offset depends on the assembly's public key token, so a different or
                // absent token (else branch) moves the same Start to another position.
                byte[] publicKeyToken = assembly.GetName().GetPublicKeyToken();
                if (((publicKeyToken != null) 
                            && (publicKeyToken.Length == 8))) {
                    int tokenLow = System.BitConverter.ToInt32(publicKeyToken, 0);
                    int tokenHigh = System.BitConverter.ToInt32(publicKeyToken, 4);
                    offset = (offset 
                                ^ (tokenLow ^ tokenHigh));
                }
                else {
                    offset = (offset ^ 55696781);
                }
                int byteCount = (Length ^ 701520853);
                byte[] encrypted = new byte[byteCount];
                int targetIndex = 0;
                // Copies byteCount bytes beginning at offset; a slice reaching past the resource's
                // end throws.
                int sourceIndex = offset;
                for (
                ; (sourceIndex 
                            <= (offset + (byteCount - 1))); 
                ) {
                    encrypted[targetIndex] = resourceData[sourceIndex];
                    targetIndex = (targetIndex + 1);
                    sourceIndex = (sourceIndex + 1);
                }
                byte[] keyStream = new byte[byteCount];
                // A fixed seed yields the same byte sequence each time, so the mask can be
                // regenerated rather than stored.
                System.Random random = new System.Random(cacheKey);
                random.NextBytes(keyStream);
                int index = 0;
                for (index = 0; (index < byteCount); index = (index + 1)) {
                    encrypted[index] ^= keyStream[index];
                }
                string result = System.Text.Encoding.Unicode.GetString(encrypted);
                if ((Cache == null)) {
                    Cache = new System.Collections.Generic.Dictionary<int, string>();
                }
                // Add would throw on a duplicate key, but the lookup earlier under the same lock
                // rules that out.
                Cache.Add(cacheKey, result);
                return result;
            }
            finally {
                System.Threading.Monitor.Exit(SyncRoot);
            }
        }
    }
}
