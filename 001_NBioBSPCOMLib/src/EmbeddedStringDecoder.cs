/*
 * Maps a key, start and length to a string kept in an embedded resource, caching each result by
 * its derived id under a single lock. The bytes at the XOR-adjusted offset are unmasked with a
 * Random seeded by that id, so one key always produces the same mask. The result is then read as
 * UTF-16.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Text;

internal static class EmbeddedStringDecoder
{
	private static readonly object syncRoot;

	private static Dictionary<int, string> cache;

	static EmbeddedStringDecoder()
	{
		syncRoot = new object();
	}

	internal static string DecodeString(int Key, int Start, int Length)
	{
		lock (syncRoot)
		{
			// The derived id is both the cache key and the mask seed.
			int id = Key ^ 2141203609;
			if (cache != null && cache.ContainsKey(id))
			{
				return cache[id];
			}

			Assembly assembly = Assembly.GetExecutingAssembly();
			byte[] data;
			using (Stream stream = assembly.GetManifestResourceStream("0fb6a8ac28674dfb92df3813efbad447"))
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
				offset ^= 423941473;
			}

			int count = Length ^ 1626421809;
			byte[] buffer = new byte[count];
			int index = 0;
			// Copies count consecutive bytes starting at the adjusted offset; an offset past the
			// resource end throws instead of returning a partial string.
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
			cache.Add(id, text);
			return text;
		}
	}
}
