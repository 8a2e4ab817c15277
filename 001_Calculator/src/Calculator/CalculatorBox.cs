using System;
using System.Drawing;
using System.ComponentModel;
using System.Windows.Forms;

namespace Calculator
{
	/// <summary> 
	/// Implements a CalculatorBox object
	/// </summary>
	public class CalculatorBox : System.Windows.Forms.UserControl
	{
		#region UI Data Members

		public delegate void ValueChangedEvent(object sender, double value);
		public delegate void ErrorEvent(object sender, string Message);

		[System.Runtime.InteropServices.DllImport("user32.dll")]
		public static extern int GetWindowRect(IntPtr hWnd, out Rect lpRect);

		[System.Runtime.InteropServices.DllImport("User32.dll")]
		public static extern int GetClientRect(
			IntPtr hWnd, //handle to window
			out Rect lpRect // client coordinates
			);

		// Custom events
		public event ValueChangedEvent ValueChanged;
		public event ErrorEvent ErrorOccured;


		// Visual data members
		public System.Windows.Forms.TextBox txtCalculator;
		private System.Windows.Forms.Button btnCalc;
		private frmCalculator calculatorForm;
		#endregion
		private System.ComponentModel.IContainer components;

		#region Form Overloads


		public CalculatorBox()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();

			// One calculator form is created per control and reused on every show.
			calculatorForm = new frmCalculator();
			calculatorForm.ValueChanged +=new frmCalculator.ValueChangedEvent(calculatorForm_ValueChanged);
			calculatorForm.NumberKeyPressed +=new System.Windows.Forms.KeyPressEventHandler(calculatorForm_NumberKeyPressed);
			calculatorForm.ErrorOccured +=new frmCalculator.ErrorEvent(calculatorForm_ErrorOccured);

			this.txtCalculator.SelectionStart = 1;
		}
 
		#region Form Initialization

		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
 				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#region Component Designer generated code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(CalculatorBox));
			this.txtCalculator = new System.Windows.Forms.TextBox();
			this.btnCalc = new System.Windows.Forms.Button();
			this.SuspendLayout();
			// 
			// txtCalculator
			// 
			this.txtCalculator.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
				| System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right));
			this.txtCalculator.BackColor = System.Drawing.Color.White;
			this.txtCalculator.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((System.Byte)(0)));
			this.txtCalculator.ForeColor = System.Drawing.Color.Black;
			this.txtCalculator.Location = new System.Drawing.Point(0, 3);
			this.txtCalculator.Margin = new System.Windows.Forms.Padding(0);
			this.txtCalculator.Name = "txtCalculator";
			this.txtCalculator.Size = new System.Drawing.Size(92, 21);
			this.txtCalculator.TabIndex = 0;
			this.txtCalculator.Text = "0";
			this.txtCalculator.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.txtCalculator.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.txtCalculator_KeyPress);
			this.txtCalculator.TextChanged += new System.EventHandler(this.txtCalculator_TextChanged);
			// 
			// btnCalc
			// 
			this.btnCalc.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.btnCalc.Image = ((System.Drawing.Image)(resources.GetObject("btnCalc.Image")));
			this.btnCalc.Location = new System.Drawing.Point(93, 2);
			this.btnCalc.Name = "btnCalc";
			this.btnCalc.Size = new System.Drawing.Size(24, 23);
			this.btnCalc.TabIndex = 1;
			this.btnCalc.UseVisualStyleBackColor = true;
			this.btnCalc.Click += new System.EventHandler(this.btnCalc_Click);
			// 
			// CalculatorBox
			// 
			this.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink;
			this.Controls.Add(this.txtCalculator);
			this.Controls.Add(this.btnCalc);
			this.Name = "CalculatorBox";
			this.Size = new System.Drawing.Size(125, 27);
			this.SizeChanged += new System.EventHandler(this.CalculatorBox_SizeChanged);
			this.ResumeLayout(false);
			this.PerformLayout();

		}
		#endregion

		#endregion

		#endregion

		private void CalculatorBox_SizeChanged(object sender, System.EventArgs e)
		{
			// The height always follows the textbox, and the width never drops below the
			// calculator form's width minus 2.
			if (this.Height != txtCalculator.Height) this.Height = txtCalculator.Height;
			if (this.Width < calculatorForm.Width - 2)  this.Width = calculatorForm.Width - 2;
		}


		/// <summary>
		///  Show the calculator form anchored to this control with an operator.
		///  </summary>
		private void ShowCalculator(string Operator)
		{
			// Check to see if the value is a valid double value
			if (IsValidDouble(this.txtCalculator.Text))
			{
				this.Value = Double.Parse(txtCalculator.Text);
			}
			else
			{
				this.txtCalculator.Text = "0";
				this.Value = 0;
			}

			// Find a suitable place to locate this form
			SetAutoLocation();
			calculatorForm.Show(Operator);

		}

		/// <summary>
		///  Show the calculator form anchored to this control.
		///  </summary>
		private void ShowCalculator()
		{
			// Check to see if the value is a valid double value
			if (IsValidDouble(this.txtCalculator.Text))
			{
				this.Value = Double.Parse(txtCalculator.Text);
			}
			else
			{
				this.txtCalculator.Text = "0";
				this.Value = 0;
			}

			// Find a suitable place to locate this form
			SetAutoLocation();
			calculatorForm.Show();
		}



		/// <summary>
		///  SetAutoLocation finds a relative place to locate the calculator form
		///  
		/// </summary>
		private void SetAutoLocation()
		{
			Rect r;
			// GetWindowRect returns screen coordinates, so p starts directly below the control on
			// screen.
			GetWindowRect(this.Handle, out r);
			Point p = new Point(r.left , r.top + this.Height);

			// Now ensure its within the screen...
			if (r.left +  this.Width - calculatorForm.Width < 0)
				p.X = 0;
			else
			{
				// Right-aligns the calculator with the control. With left 500, control width 125
				// and form width 200, X becomes 425.
				p.X = r.left - calculatorForm.Width + this.Width;
			}

			// If the form would run past the working area's right edge, shift it left until its
			// right edge meets that edge.
			if (p.X + calculatorForm.Width  > SystemInformation.WorkingArea.Right)
			{
				Rectangle screenSize;
				screenSize = SystemInformation.WorkingArea;
				p.X = screenSize.Right - calculatorForm.Width;

			}
			else if ( p.X < 0)
				p.X = 0;

			if (p.Y + calculatorForm.Height > SystemInformation.WorkingArea.Bottom)
			{
				// With no room below, the form goes above the control, its bottom meeting the
				// control's top.
				p.Y = r.top - calculatorForm.Height;
			}
			// These final clamps keep the form's top-left corner on screen.
			if (p.Y < 0) p.Y = 0;
			if (p.X < 0) p.X = 0;
			calculatorForm.Location = p;
		}


		///  <summary>
		/// Process key-presses
		/// the KeyPress Event, on the other hand, is intended to allow the programmer to check and alter 
		/// alphanumeric keystrokes, including carriage returns. Consequently, they return a single 
		/// character, which is the ASCII equivalent. They do not register non-displayable keystrokes, 
		/// such as the arrow keys.
		/// </summary>
		private void txtCalculator_KeyPress(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			System.Windows.Forms.TextBox txt = (System.Windows.Forms.TextBox)sender;

			// Backspace returns before any check, so it is never blocked.
			if (e.KeyChar == 8) return; //Backspace
      
			// After an error message, any key first resets the text to "0". The key is then
			// handled by the zero rule below.
			if (txt.Text == "Error")
			{
				txt.Text = "0";
				e.Handled = true;
				txt.SelectionStart = 1;
			}


			// Always replace a zero with a non zero
			if (txt.Text == "0")
			{
				// A lone "0" is replaced by a typed digit 1-9 rather than becoming "05". A typed 0
				// falls through.
				string AllowedNumerics = "123456789";
				if (AllowedNumerics.IndexOf(e.KeyChar.ToString()) >= 0)
				{    
					txt.Text = e.KeyChar.ToString();
					e.Handled = true;
					txt.SelectionStart = 1;
				}
			}
      
      
			// Get the current string and see if its valid
			string newString = txt.Text;

			if (txt.SelectionLength > 0)
			{
				// newString is the text as it would be after this key: the selection is removed
				// and the key inserted at the caret. "12" with the caret at 1 plus '5' gives
				// "152".
				newString = txt.Text.Remove(txt.SelectionStart, txt.SelectionLength);
			}

			newString = newString.Insert(txt.SelectionStart,e.KeyChar.ToString());

			// Test to see if typing a minus sign...
			if (newString == "-")
			{
				// A lone minus becomes "-0" so it parses and is let through.
				newString = "-0";
			}

			// Paste a valid 0. -- this only triggers when we are on 0.0000 and press . which is the decimal setting
			// for our globalized number system.  If something other than 0. is pressed on the zero's then the regular
			// system replaces the 0.
			if (newString == System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
			{
				// A lone separator becomes "0" plus the separator, with the caret after both.
				newString = "0" + System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator;
				txt.Text = newString;
				e.Handled = true;
				txt.SelectionStart = 2;
  			}

			// Keys whose result would not parse are dropped. Operators typed mid-number are
			// dropped too, yet still reach the switch below.
			if (!IsValidDouble(newString))
			{ 
				e.Handled = true;
			}



			// Test to ensure we are not looking at the -0 stage
			// This saves us from popping up the calculator every time we type - on the 0.0000
			if (newString != "-0")  
			{
				// A result of "-0" skips this, so a leading minus is typed rather than opening the
				// calculator.
				switch (e.KeyChar)
				{
					case '*':  
					case '+':  
					case '-':  
					case '/':
						ShowCalculator(e.KeyChar.ToString());
						break;

					case '.': case ',':
						break;
				}
			}
		}


		/// <summary>
		/// Tries to parse a double from the string.
		/// </summary>
		private bool IsValidDouble(String str)
		{
			try
			{
				// Parsing uses the current culture. Null, empty, malformed and overflowing text
				// all give false.
				double.Parse(str);
				return true;
			}
			catch
			{
				return false;
			}
		}



		/// <summary>
		/// Ensure the text is a valid double.
		/// </summary>
		private void txtCalculator_TextChanged(object sender, System.EventArgs e)
		{
			// Ignore errors.
			System.Windows.Forms.TextBox txtElement= (System.Windows.Forms.TextBox)sender;
 
			string newString = txtElement.Text;
			// "Error" is left in place so the message stays visible.
			if (newString == "Error") return;

			if (newString == "-") newString = "-0";

			if (!IsValidDouble(newString))
			{
				// Unparsable text, such as a paste, becomes a selected "0" so the next key
				// overwrites it.
				txtElement.Text = "0"; 
				txtElement.SelectionStart = 0;
				txtElement.SelectionLength = 1;
			}


			// Notify changes
			OnValueChanged(this,Value);
		}


		/// <summary>
		/// Raises the ValueChangedEvent event.
		/// </summary>
		public virtual void OnValueChanged(object sender, double value)
		{
			// Raise event 
			if (ValueChanged !=null)
				ValueChanged(this,this.Value);
		}

		#region Properties


		/// <summary> 
		///  Gets / Sets a double value.
		/// </summary>
		public double Value
		{
			get
			{
				double num = 0.0;

				// Unparsable text, including "Error", reads as 0.
				if (IsValidDouble(txtCalculator.Text))
					num = Double.Parse(this.txtCalculator.Text);
				else
					num = 0;

				return num;
			}
			set
			{
				// Setting only passes the value to the calculator form. The textbox is not touched
				// here.
				calculatorForm.Value = value;
			}
		}

		/// <summary>
		/// Value changed event handler
		/// </summary>
		private void calculatorForm_ValueChanged(object sender, double value)
		{
			// The text is rewritten only when the form's value formats differently. The caret is
			// then placed at the end.
			if ((this.txtCalculator.Text) != value.ToString())
			{
				txtCalculator.Text = value.ToString();
				this.txtCalculator.SelectionLength = 0;
				this.txtCalculator.SelectionStart = this.txtCalculator.Text.Length;

				//Raise other event
				if (ValueChanged !=null)
					ValueChanged(this,this.Value);
			}
 
		}

		/// <summary>
		/// Handle adding numbers from mouse clicks on the calculator form etc.
		/// </summary>
		private void calculatorForm_NumberKeyPressed(object sender, System.Windows.Forms.KeyPressEventArgs e)
		{
			// Do manual concatenation of textbox
			if (e.KeyChar == Convert.ToChar(
				System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) 
				&& txtCalculator.Text.IndexOf(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) >= 0) return;

			// Replace a lone 0 with the typed character unless it is the decimal separator
			if (txtCalculator.Text == "0" 
				&& e.KeyChar != Convert.ToChar(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator) )
			{
				// A lone 0 is replaced by the key, except for the separator, which appends to give
				// "0.".
				txtCalculator.Text = e.KeyChar.ToString();
			}
			// Backspace
			else if (e.KeyChar == 8)
			{
				txtCalculator.Text = txtCalculator.Text.Substring(0,txtCalculator.Text.Length-1);
			}
			else
			{
				txtCalculator.Text = txtCalculator.Text + e.KeyChar.ToString();
			}

			if (IsValidDouble(txtCalculator.Text))
			{
				Value = Double.Parse(txtCalculator.Text);
			}
			else
			{
				// If the combined text does not parse, the field and value reset to 0.
				txtCalculator.Text = "0";
				Value = 0.0;
			}
		}


		/// <summary>
		/// ErrorOccured event handler
		/// </summary>
		private void calculatorForm_ErrorOccured(object sender, string Message)
		{
			// The message is shown in the textbox itself, then forwarded to subscribers.
			txtCalculator.Text = Message;
			if (ErrorOccured != null) 
				ErrorOccured(this,Message);
		}


		/// <summary>
		/// Set the UserControl Text property to the textbox text to create
		/// a more 'intuitive' control design.
		/// </summary>
		public override string Text
		{
			get
			{
				// Text reads and writes the textbox directly, so both always agree.
				return txtCalculator.Text;
			}
			set
			{
				txtCalculator.Text = value;
			}
		}

		#endregion

		private void btnCalc_Click(object sender, System.EventArgs e)
		{
			// Position the calculator and show it.
			ShowCalculator();
		}
 

	}
}
