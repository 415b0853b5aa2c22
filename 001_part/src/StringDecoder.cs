/// <summary>
/// Swaps each character's two bytes, XORing them with a counter seeded from the key that rises
/// twice per character, and returns the interned result.
/// </summary>
internal class StringDecoder
{
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	internal static string DecodeString(string value, int key) {
		int mask = 603019720 + key;
		char[] chars = value.ToCharArray();
		for (int index = 0; index < chars.Length; index++)
			chars[index] = (char)((chars[index] & 255 ^ mask++) << 8 | (byte)(chars[index] >> 8 ^ mask++));
		return string.Intern(new string(chars));
	}
}
