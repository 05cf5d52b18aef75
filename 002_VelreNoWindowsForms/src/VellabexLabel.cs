/*
 * A user control that stacks three labels: a name strip along the top, a large bold value filling
 * the middle, and a units strip along the bottom. Its properties pass text, fonts and the value's
 * fore color straight through to those labels, while MidgroundColor is only stored.
 */
using System.Windows.Forms;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace VelreNo.Windows.Forms
{
  public class VellabexLabel : System.Windows.Forms.UserControl
  {
		private System.Windows.Forms.Label VarName;
		private System.Windows.Forms.Label VarValue;
		private System.Windows.Forms.Label VarUnits;

		private System.Drawing.Color m_MidgroundColor;
   
		public VellabexLabel()
		{
			// The property accessors depend on this call, because the three labels are null until
			// it creates them.
			InitializeComponent();
		}

		public Color MidgroundColor
		{
			set	{ this.m_MidgroundColor = value; }
			get { return (this.m_MidgroundColor); }
		}

		public string VarNameText
		{
			set	{ this.VarName.Text = value; }
			get { return (this.VarName.Text); }
		}

		
		public string VarValueText
		{
			set	{ this.VarValue.Text = value; }
			get { return (this.VarValue.Text); }
		}

		public string VarUnitsText
		{
			set	{ this.VarUnits.Text = value; }
			get { return (this.VarUnits.Text); }
		}
		public Font VarNameFont
		{
			set	{ this.VarName.Font = value; }
			get { return (this.VarName.Font); }
		}

		
		public Font VarValueFont
		{
			set	{ this.VarValue.Font = value; }
			get { return (this.VarValue.Font); }
		}

		public Font VarUnitsFont
		{
			set	{ this.VarUnits.Font = value; }
			get { return (this.VarUnits.Font); }
		}

		public Color VarValueFColor
		{
			set	{ this.VarValue.ForeColor = value; }
			get { return (this.VarValue.ForeColor); }
		}

		protected override void OnPaintBackground(PaintEventArgs e)
		{
			// Call the OnPaintBackground event...
			base.OnPaintBackground(e);
		}

		/// <summary>
		/// The Fill label is added first and the Top and Bottom labels last. WinForms docks
		/// controls in reverse z-order, so the top and bottom strips take their 30-pixel bands
		/// before the value label fills what remains.
		/// </summary>
		private void InitializeComponent()
		{
			this.VarName = new System.Windows.Forms.Label();
			this.VarValue = new System.Windows.Forms.Label();
			this.VarUnits = new System.Windows.Forms.Label();
			this.SuspendLayout();
			// 
			// VarName
			// 
			this.VarName.Dock = System.Windows.Forms.DockStyle.Top;
			this.VarName.Location = new System.Drawing.Point(0, 0);
			this.VarName.Name = "VarName";
			this.VarName.Size = new System.Drawing.Size(150, 30);
			this.VarName.Text = "varname";
			this.VarName.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			// 
			// VarValue
			// 
			this.VarValue.Dock = System.Windows.Forms.DockStyle.Fill;
			this.VarValue.Font = new System.Drawing.Font("Tahoma", 16F, System.Drawing.FontStyle.Bold);
			this.VarValue.Location = new System.Drawing.Point(0, 30);
			this.VarValue.Name = "VarValue";
			this.VarValue.Size = new System.Drawing.Size(150, 120);
			this.VarValue.Text = "varvalue";
			this.VarValue.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			// 
			// VarUnits
			// 
			this.VarUnits.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.VarUnits.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular);
			this.VarUnits.Location = new System.Drawing.Point(0, 120);
			this.VarUnits.Name = "VarUnits";
			this.VarUnits.Size = new System.Drawing.Size(150, 30);
			this.VarUnits.Text = "varunits";
			this.VarUnits.TextAlign = System.Drawing.ContentAlignment.TopCenter;
			// 
			// VellabexLabel
			// 
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit;

			this.Controls.Add(this.VarValue);
			this.Controls.Add(this.VarUnits);
			this.Controls.Add(this.VarName);

			this.Name = "VellabexLabel";
			this.ResumeLayout(false);
		}
  }
}
