using System;
using System.Drawing;
using System.Windows.Forms;

namespace Calculator
{
	/// <summary>
	/// A window with one CalculatorBox and a label that shows the box's events.
	/// </summary>
	public class Example : System.Windows.Forms.Form
	{
		private CalculatorBox calculatorBox = new CalculatorBox();
		private Label lblEvent = new Label();

		public Example()
		{
			this.Text = "CalculatorBox example";
			this.ClientSize = new Size(300, 100);
			this.calculatorBox.Location = new Point(20, 20);
			this.calculatorBox.ValueChanged += delegate(object sender, double value) { lblEvent.Text = "ValueChanged: " + value; };
			this.calculatorBox.ErrorOccured += delegate(object sender, string Message) { lblEvent.Text = "ErrorOccured: " + Message; };
			this.lblEvent.SetBounds(20, 60, 260, 20);
			this.Controls.Add(this.calculatorBox);
			this.Controls.Add(this.lblEvent);
		}

		[STAThread]
		static void Main()
		{
			Application.Run(new Example());
		}
	}
}
