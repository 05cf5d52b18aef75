/*
 * Opens one window filled by a VellabexLabel showing a name, value and units, and runs it until
 * closed.
 */
using System.Windows.Forms;
using VelreNo.Windows.Forms;

static class Program
{
	static void Main()
	{
		var form = new Form { Text = "VellabexLabel example" };
		form.Controls.Add(new VellabexLabel { Dock = DockStyle.Fill, VarNameText = "CO2r", VarValueText = "400.0", VarUnitsText = "ppm" });
		Application.Run(form);
	}
}
