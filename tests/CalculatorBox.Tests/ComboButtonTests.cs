using System.Drawing;
using Xunit;

namespace CalculatorBox.Tests
{
	public class ComboButtonTests
	{
		[Fact]
		public void PaintsADownArrowInTheMiddle()
		{
			using (var button = new Calculator.ComboButton { Width = 24, Height = 23, BackColor = Color.White })
			using (var bitmap = new Bitmap(24, 23))
			{
				button.DrawToBitmap(bitmap, new Rectangle(0, 0, 24, 23));
				// The arrow's top edge spans x 8..16 at y 7; its tip is at (12, 13).
				Assert.Equal(Color.Black.ToArgb(), bitmap.GetPixel(12, 8).ToArgb());
				Assert.NotEqual(Color.Black.ToArgb(), bitmap.GetPixel(12, 16).ToArgb());
			}
		}
	}
}
