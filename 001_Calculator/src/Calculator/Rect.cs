namespace Calculator
{
	/// <summary>
	/// A window rectangle, as GetWindowRect and GetClientRect fill it.
	/// </summary>
	public struct Rect
	{
		public int left;
		public int top;
		public int right;
		public int bottom;
	}
}
