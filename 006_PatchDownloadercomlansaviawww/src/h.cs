namespace A
{
	internal class h
	{
		// The looked-up values sit in an embedded resource the source does not hold: the type's default.
		internal static int dl(int A_0)
		{
			return default(int);
		}
	}
}
