using System.ComponentModel;
using System.Windows.Forms;
using System.Drawing;


namespace Calculator
{
	/// <summary>
	/// A button that draws a drop-down arrow.
	/// </summary>
	public class ComboButton : System.Windows.Forms.Button
	{
		private System.ComponentModel.Container components = null;

		public ComboButton(System.ComponentModel.IContainer container)
		{
			// Registering with the container lets the container dispose this button with its other
			// components.
			container.Add(this);
			InitializeComponent();

		}

		public ComboButton()
		{
			//
			// Required for Windows Form Designer support
			//
			InitializeComponent();
		}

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
			this.components = new System.ComponentModel.Container();
		}
		#endregion


		/// <summary>
		/// Our special-drawing onpaint code
		/// </summary>
		protected override void OnPaint(PaintEventArgs e)
		{
			// Let the standard 'button' handle its own drawing
			base.OnPaint(e);

			// Put an arrow in the center of the combo button
			SolidBrush b = new SolidBrush(Color.Black);  // our paint brush
			Point[] points = new Point[4];		// 4 points for a triangle
			// Starts an 8-pixel-wide arrow centred in the button. For a 24x23 button, integer
			// division gives the top-left corner (8,7).
			points[0].X = (Width-8)/2;
			points[0].Y = (Height-8)/2;
			points[1].X = points[0].X + 8;
			points[1].Y = points[0].Y;
			points[2].X = points[0].X + 4;
			// The tip sits midway across and 6 pixels lower, so the triangle points down.
			points[2].Y = points[0].Y + 6;
			// The fourth point repeats the first, closing the triangle where it began.
			points[3].X = points[0].X;
			points[3].Y = points[0].Y;

			e.Graphics.FillPolygon(b,points);
		}

	}

}
