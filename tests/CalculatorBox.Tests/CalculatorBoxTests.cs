using System;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Calculator;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace CalculatorBox.Tests
{
	/// <summary>
	/// A CalculatorBox on a form shown on the display, typed into as a person would.
	/// </summary>
	public class CalculatorBoxTests : IDisposable
	{
		private readonly Form host;
		private readonly Calculator.CalculatorBox box;

		public CalculatorBoxTests()
		{
			Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture;
			host = new Form { StartPosition = FormStartPosition.Manual, Location = new Point(300, 200), Size = new Size(400, 300) };
			box = new Calculator.CalculatorBox { Location = new Point(50, 40) };
			host.Controls.Add(box);
			host.Show();
			Application.DoEvents();
		}

		public void Dispose()
		{
			foreach (frmCalculator form in Application.OpenForms.OfType<frmCalculator>().ToList()) form.Dispose();
			host.Dispose();
		}

		// Sends the character as the keyboard does (WM_CHAR) to the control.
		private static void Type(Control control, string keys)
		{
			MethodInfo wndProc = typeof(Control).GetMethod("WndProc", BindingFlags.NonPublic | BindingFlags.Instance);
			foreach (char key in keys)
			{
				wndProc.Invoke(control, new object[] { Message.Create(control.Handle, 0x0102, (IntPtr)key, IntPtr.Zero) });
				Application.DoEvents();
			}
		}

		private string Typed(string text, int caret, string keys)
		{
			box.txtCalculator.Text = text;
			box.txtCalculator.SelectionStart = caret;
			Type(box.txtCalculator, keys);
			return box.txtCalculator.Text;
		}

		private frmCalculator Calculator()
		{
			return Application.OpenForms.OfType<frmCalculator>().Single(form => form.Visible);
		}

		[Fact]
		public void TypingKeepsTheTextANumber()
		{
			Assert.Equal("7", Typed("0", 1, "7"));
			Assert.Equal("-0", Typed("0", 0, "-"));
			Assert.Equal("0.", Typed("", 0, "."));
			Assert.Equal("12", Typed("12", 2, "a"));
			Assert.Equal("1", Typed("12", 2, "\b"));
			Assert.Equal("7", Typed("Error", 5, "7"));
		}

		[Fact]
		public void AnOperatorKeyOpensTheCalculatorAndEqualsPutsTheResultInTheBox()
		{
			Typed("12", 2, "+");
			frmCalculator calculator = Calculator();
			Assert.True(calculator.Visible);
			Type(calculator, "3");
			int results = 0;
			calculator.ValueChanged += delegate { results++; };
			Type(calculator, "=");
			Assert.Equal("15", box.Text);
			Assert.Equal(15, box.Value);
			Assert.Equal(1, results);
		}

		[Fact]
		public void TheCalculatorsButtonsWorkOnTheBox()
		{
			Typed("0", 1, "*");
			Control calculator = Calculator();
			foreach (string key in new[] { "C", "7", "*", "6", "=" })
				calculator.Controls.OfType<Button>().First(button => button.Text == key).PerformClick();
			Assert.Equal("42", box.Text);
		}

		[Fact]
		public void DivisionByZeroShowsError()
		{
			string message = null;
			int errors = 0;
			box.ErrorOccured += (sender, text) => { message = text; errors++; };
			Typed("8", 1, "/");
			Type(Calculator(), "0=");
			Assert.Equal("Error", box.Text);
			Assert.Equal("Error", message);
			Assert.Equal(1, errors);
		}

		[Fact]
		public void TheCalculatorOpensUnderTheBoxRightAligned()
		{
			Typed("1", 1, "+");
			Point corner = box.PointToScreen(Point.Empty);
			Form calculator = Calculator();
			Assert.Equal(new Point(corner.X + box.Width - calculator.Width, corner.Y + box.Height), calculator.Location);
		}

		[Fact]
		public void TheCalculatorOpensAboveTheBoxWithNoRoomBelow()
		{
			host.Location = new Point(300, SystemInformation.WorkingArea.Bottom - 100);
			Application.DoEvents();
			Typed("1", 1, "+");
			Point corner = box.PointToScreen(Point.Empty);
			Form calculator = Calculator();
			Assert.Equal(new Point(corner.X + box.Width - calculator.Width, corner.Y - calculator.Height), calculator.Location);
		}
	}
}
