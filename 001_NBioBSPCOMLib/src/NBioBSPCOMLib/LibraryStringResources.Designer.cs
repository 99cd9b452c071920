using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Text;

namespace NBioBSPCOMLib {
    /// <summary>
    ///   Reads and caches the text stored scrambled in the assembly's embedded resource.
    /// </summary>
    internal static class LibraryStringResources {
        
        private static readonly object SyncRoot;
        
        private static Dictionary<int, string> Cache;
        
        static LibraryStringResources() {
            SyncRoot = new object();
        }
        
        internal static string DecodeString(int Key, int Start, int Length) {
            lock (SyncRoot) {
                int seed = Key ^ 1113781587;
                if (Cache != null && Cache.ContainsKey(seed)) {
                    return Cache[seed];
                }
                
                Assembly assembly = Assembly.GetExecutingAssembly();
                byte[] data;
                using (Stream stream = assembly.GetManifestResourceStream("e14715d7ca0f4fbc8f0af07b1f8d63d3")) {
                    data = new byte[stream.Length];
                    stream.Read(data, 0, Convert.ToInt32(stream.Length));
                }
                
                int offset = Start;
                byte[] token = assembly.GetName().GetPublicKeyToken();
                if (token != null && token.Length == 8) {
                    offset ^= BitConverter.ToInt32(token, 0) ^ BitConverter.ToInt32(token, 4);
                } else {
                    offset ^= 1738413177;
                }
                
                int length = Length ^ 1706287110;
                byte[] buffer = new byte[length];
                int target = 0;
                for (int index = offset; index < offset + length; index++) {
                    buffer[target++] = data[index];
                }
                
                byte[] mask = new byte[length];
                new Random(seed).NextBytes(mask);
                for (int index = 0; index < length; index++) {
                    buffer[index] ^= mask[index];
                }
                
                string text = Encoding.Unicode.GetString(buffer);
                if (Cache == null) {
                    Cache = new Dictionary<int, string>();
                }
                Cache.Add(seed, text);
                return text;
            }
        }
    }
}
