using System;
using System.Globalization;
using System.Windows.Forms;

namespace Calculator
{
	/// <summary>
	/// The pop-up calculator that a CalculatorBox shows under itself. The box's textbox is its
	/// display: digits go to the box as NumberKeyPressed, the box hands the number back through
	/// Value, and a result, or the 0 a new number starts from, goes to the box as ValueChanged.
	/// </summary>
	public class frmCalculator : System.Windows.Forms.Form
	{
		public delegate void ValueChangedEvent(object sender, double value);
		public delegate void ErrorEvent(object sender, string Message);

		// Custom events
		public event ValueChangedEvent ValueChanged;
		public event ErrorEvent ErrorOccured;
		public event KeyPressEventHandler NumberKeyPressed;

		private double currentValue;
		private double storedValue;
		private string pendingOperator = "";
		// Set after an operator or a result: the next digit starts a new number.
		private bool newNumber;

		public frmCalculator()
		{
			InitializeComponent();
		}

		private void InitializeComponent()
		{
			string separator = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator;
			this.SuspendLayout();
			AddKey("C", "C", 0, 0, 1, 1);
			AddKey("\b", "<", 1, 0, 1, 1);
			AddKey("/", "/", 2, 0, 1, 1);
			AddKey("*", "*", 3, 0, 1, 1);
			for (int digit = 1; digit <= 9; digit++)
				AddKey(digit.ToString(), digit.ToString(), (digit - 1) % 3, 3 - (digit - 1) / 3, 1, 1);
			AddKey("-", "-", 3, 1, 1, 1);
			AddKey("+", "+", 3, 2, 1, 1);
			AddKey("=", "=", 3, 3, 1, 2);
			AddKey("0", "0", 0, 4, 2, 1);
			AddKey(separator, separator, 2, 4, 1, 1);
			// 
			// frmCalculator
			// 
			this.BackColor = System.Drawing.SystemColors.ControlDark;
			this.ClientSize = new System.Drawing.Size(4 * 32 + 4, 5 * 26 + 4);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.KeyPreview = true;
			this.Name = "frmCalculator";
			this.ShowInTaskbar = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
			this.Text = "Calculator";
			this.ResumeLayout(false);
		}

		private void AddKey(string key, string caption, int column, int row, int columns, int rows)
		{
			Button button = new Button();
			button.BackColor = System.Drawing.SystemColors.Control;
			button.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Bold);
			button.SetBounds(2 + column * 32, 2 + row * 26, columns * 32, rows * 26);
			button.TabStop = false;
			button.Tag = key;
			button.Text = caption;
			button.Click += new System.EventHandler(this.key_Click);
			this.Controls.Add(button);
		}

		/// <summary>
		/// Shows the calculator on the box's number.
		/// </summary>
		public new void Show()
		{
			pendingOperator = "";
			newNumber = false;
			base.Show();
			Activate();
		}

		/// <summary>
		/// Shows the calculator with the operator pending on the box's number.
		/// </summary>
		public void Show(string Operator)
		{
			Show();
			PressKey(Operator[0]);
		}

		/// <summary>
		/// Gets / Sets the number on the display.
		/// </summary>
		public double Value
		{
			get { return currentValue; }
			set { currentValue = value; }
		}

		private void key_Click(object sender, System.EventArgs e)
		{
			PressKey(((string)((Button)sender).Tag)[0]);
		}

		protected override void OnKeyPress(KeyPressEventArgs e)
		{
			PressKey(e.KeyChar);
			e.Handled = true;
		}

		/// <summary>
		/// Enter calculates and closes, Escape closes.
		/// </summary>
		protected override bool ProcessDialogKey(Keys keyData)
		{
			if (keyData == Keys.Enter || keyData == Keys.Escape)
			{
				if (keyData == Keys.Enter) PressKey('=');
				Hide();
				return true;
			}
			return base.ProcessDialogKey(keyData);
		}

		protected override void OnDeactivate(EventArgs e)
		{
			base.OnDeactivate(e);
			Hide();
		}

		/// <summary>
		/// Handles one key, typed or clicked.
		/// </summary>
		private void PressKey(char key)
		{
			string separator = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator;
			if ("0123456789".IndexOf(key) >= 0 || key.ToString() == separator || key == '\b')
			{
				if (newNumber)
				{
					if (key == '\b') return;
					newNumber = false;
					SetValue(0);
				}
				if (NumberKeyPressed != null)
					NumberKeyPressed(this, new KeyPressEventArgs(key));
			}
			else if ("+-*/".IndexOf(key) >= 0)
			{
				// An operator after a number first works out the one pending: 12 + 3 + shows 15.
				if (!newNumber && !Calculate()) return;
				storedValue = currentValue;
				pendingOperator = key.ToString();
				newNumber = true;
			}
			else if (key == '=')
				Calculate();
			else if (key == 'C' || key == 'c')
			{
				pendingOperator = "";
				newNumber = false;
				SetValue(0);
			}
		}

		/// <summary>
		/// Works out the pending operation and shows the result. Division by zero raises
		/// ErrorOccured instead and returns false.
		/// </summary>
		private bool Calculate()
		{
			double result = currentValue;
			switch (pendingOperator)
			{
				case "+": result = storedValue + currentValue; break;
				case "-": result = storedValue - currentValue; break;
				case "*": result = storedValue * currentValue; break;
				case "/":
					if (currentValue == 0)
					{
						pendingOperator = "";
						newNumber = true;
						currentValue = 0;
						if (ErrorOccured != null)
							ErrorOccured(this, "Error");
						return false;
					}
					result = storedValue / currentValue;
					break;
			}
			pendingOperator = "";
			newNumber = true;
			SetValue(result);
			return true;
		}

		private void SetValue(double value)
		{
			currentValue = value;
			if (ValueChanged != null)
				ValueChanged(this, value);
		}
	}
}
