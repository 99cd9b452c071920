/*
 * Turns a key, start and length into a string stored in an embedded resource. Each argument is
 * XORed with a fixed constant, and the selected bytes are XORed with a mask from Random seeded by
 * the derived id. The bytes are then read as UTF-16, and one lock guards both the decoding and the
 * cache.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Text;

internal static class AltEmbeddedStringDecoder
{
	private static readonly object syncRoot;

	private static Dictionary<int, string> cache;

	static AltEmbeddedStringDecoder()
	{
		syncRoot = new object();
	}

	internal static string DecodeString(int Key, int Start, int Length)
	{
		lock (syncRoot)
		{
			int id = Key ^ 2143241318;
			if (cache != null && cache.ContainsKey(id))
			{
				return cache[id];
			}

			Assembly assembly = Assembly.GetExecutingAssembly();
			byte[] data;
			using (Stream stream = assembly.GetManifestResourceStream("ba36ecc09219491e8bd56fe03c2d2791"))
			{
				data = new byte[stream.Length];
				stream.Read(data, 0, Convert.ToInt32(stream.Length));
			}

			int offset = Start;
			byte[] publicKeyToken = assembly.GetName().GetPublicKeyToken();
			if (publicKeyToken != null && publicKeyToken.Length == 8)
			{
				// An eight-byte public key token replaces the fixed constant, so the offset
				// depends on how the assembly is signed.
				offset ^= BitConverter.ToInt32(publicKeyToken, 0) ^ BitConverter.ToInt32(publicKeyToken, 4);
			}
			else
			{
				offset ^= 2062751237;
			}

			int count = Length ^ 2124829924;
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

			// UTF-16 takes two bytes per character, so a count of 10 yields five characters.
			string text = Encoding.Unicode.GetString(buffer);
			if (cache == null)
			{
				cache = new Dictionary<int, string>();
			}
			cache.Add(id, text);
			return text;
		}
	}
}
