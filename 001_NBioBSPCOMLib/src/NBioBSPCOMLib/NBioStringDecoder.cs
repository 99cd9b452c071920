/*
 * Recovers a string from an embedded resource given a key, start and length. Each is XORed with a
 * constant, the selected bytes are unmasked with Random output seeded by the derived id, and the
 * result is decoded as UTF-16. Decoded strings are cached by id, and the lock covers the lookup,
 * the resource read and the insertion.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Text;

namespace NBioBSPCOMLib
{
	internal static class NBioStringDecoder
	{
		private static readonly object syncRoot;

		private static Dictionary<int, string> cache;

		static NBioStringDecoder()
		{
			syncRoot = new object();
		}

		internal static string DecodeString(int Key, int Start, int Length)
		{
			lock (syncRoot)
			{
				int id = Key ^ 1047882307;
				// A cache hit returns before the resource is opened.
				if (cache != null && cache.ContainsKey(id))
				{
					return cache[id];
				}

				Assembly assembly = Assembly.GetExecutingAssembly();
				byte[] data;
				using (Stream stream = assembly.GetManifestResourceStream("093fbed22ea84e7cbde8a3303a67427c"))
				{
					data = new byte[stream.Length];
					stream.Read(data, 0, Convert.ToInt32(stream.Length));
				}

				int offset = Start;
				byte[] publicKeyToken = assembly.GetName().GetPublicKeyToken();
				if (publicKeyToken != null && publicKeyToken.Length == 8)
				{
					offset ^= BitConverter.ToInt32(publicKeyToken, 0) ^ BitConverter.ToInt32(publicKeyToken, 4);
				}
				else
				{
					offset ^= 384669747;
				}

				int count = Length ^ 1232213749;
				byte[] buffer = new byte[count];
				int index = 0;
				for (int position = offset; position < offset + count; position++)
				{
					buffer[index++] = data[position];
				}

				byte[] mask = new byte[count];
				new Random(id).NextBytes(mask);
				for (int i = 0; i < count; i++)
				{
					buffer[i] ^= mask[i];
				}

				string text = Encoding.Unicode.GetString(buffer);
				if (cache == null)
				{
					cache = new Dictionary<int, string>();
				}
				// Add cannot meet a duplicate id here because the lookup and the insertion happen
				// inside the same lock.
				cache.Add(id, text);
				return text;
			}
		}
	}
}
