/*
 * Returns a string stored in an embedded resource, given three masked integers. Decode unmasks the
 * key, start and length with fixed constants and caches each result by the unmasked key.
 * Everything runs under one lock, so only one thread at a time creates or fills the lazily made
 * cache.
 */
using System;
using System.Collections.Generic;

using System.Reflection;
using System.Resources;
using System.IO;
using System.Text;

internal static class EmbeddedStringLookup
{
	private static readonly object syncRoot;
	private static Dictionary<int, string> cache;

	static EmbeddedStringLookup()
	{
		syncRoot = new object();
	}

	internal static string Decode(int Key, int Start, int Length)
	{
		lock (syncRoot)
		{
			int cacheKey = Key ^ 1846411660;
			// A key seen before is answered from the cache, so the resource is read at most once
			// per key.
			if (cache != null && cache.ContainsKey(cacheKey))
			{
				return cache[cacheKey];
			}
			Assembly executingAssembly = Assembly.GetExecutingAssembly();
			Stream resourceStream = executingAssembly.GetManifestResourceStream("2edfe108947e4dc09e323e68a511a229");
			byte[] data;
			try
			{
				data = new byte[resourceStream.Length];
				resourceStream.Read(data, 0, Convert.ToInt32(resourceStream.Length));
			}
			finally
			{
				if (resourceStream != null)
				{
					((IDisposable)resourceStream).Dispose();
				}
			}
			int offset = Start;
			byte[] token = executingAssembly.GetName().GetPublicKeyToken();
			// An eight-byte public key token is split into two ints that are XORed to unmask the
			// offset; a missing token falls back to a constant.
			if (token != null && token.Length == 8)
			{
				int low = BitConverter.ToInt32(token, 0);
				int high = BitConverter.ToInt32(token, 4);
				offset ^= (low ^ high);
			}
			else
			{
				offset ^= 936240921;
			}
			int count = Length ^ 1644132536;
			byte[] encoded = new byte[count];
			int index = 0;
			for (int i = offset; i < offset + count; i++)
			{
				encoded[index++] = data[i];
			}
			byte[] mask = new byte[count];
			Random random = new Random(cacheKey);
			random.NextBytes(mask);
			for (int j = 0; j < count; j++)
			{
				encoded[j] ^= mask[j];
			}
			// Encoding.Unicode takes two bytes per character, so a count of 10 gives 5 characters.
			string text = Encoding.Unicode.GetString(encoded);
			if (cache == null)
			{
				cache = new Dictionary<int, string>();
			}
			cache.Add(cacheKey, text);
			return text;
		}
	}
}
