internal class StringDecoder
{
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
	internal static string DecodeString(string i, int l) {
		int b = 603019720 + (l);
		char[] r = i.ToCharArray();
		for (int s = 0; s < r.Length; s++)
			r[s] = (char)((r[s] & 255 ^ b++) << 8 | (byte)(r[s] >> 8 ^ b++));
                return string.Intern(new string(r));
	}
}
