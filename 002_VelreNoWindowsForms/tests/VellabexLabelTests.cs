/*
 * Checks that a 150 by 150 VellabexLabel stacks its three named child controls with no gaps, from
 * top to bottom.
 */
using System.Linq;
using System.Windows.Forms;
using VelreNo.Windows.Forms;
using Xunit;

public class VellabexLabelTests
{
	[Fact]
	public void NameTakesTopUnitsBottomValueBetween()
	{
		using (var form = new Form())
		{
			var label = new VellabexLabel { Size = new System.Drawing.Size(150, 150) };
			form.Controls.Add(label);
			// The form's handle is created before layout is forced, so the bounds read below come
			// from a laid-out control.
			form.CreateControl();
			label.PerformLayout();
			// Single fails the test if the child name is missing or repeated.
			var name = label.Controls.Cast<Control>().Single(c => c.Name == "VarName").Bounds;
			var value = label.Controls.Cast<Control>().Single(c => c.Name == "VarValue").Bounds;
			var units = label.Controls.Cast<Control>().Single(c => c.Name == "VarUnits").Bounds;

			Assert.Equal(0, name.Top);
			Assert.Equal(label.ClientSize.Height, units.Bottom);
			// Together, these two asserts leave no gap above or below the value.
			Assert.Equal(name.Bottom, value.Top);
			Assert.Equal(units.Top, value.Bottom);
		}
	}
}
