/*
 * Wraps a Shape, clears the object reached by the ᜀ chain, sets four adjustment literals, then
 * calls SetLoadedAvLstValues.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class FourAdjustmentShape : ShapeObject
	{
		double Guide01;
		double Guide02;
		double Guide03;
		double Guide04;
		double Guide05;
		double Guide06;
		double Guide07;
		double Guide08;
		double Guide09;
		double Guide10;
		double Guide11;
		double Guide12;
		double Guide13;
		double Guide14;
		double Guide15;
		double Guide16;
		double Guide17;
		double Guide18;
		double Guide19;


		public FourAdjustmentShape(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();

			// The first three adjustments share 25000 and only Adjustment4 differs, at 64977; all
			// four are set before the final call.
			Adjustment1 = Helper.FmlaLiteralValue(25000);
			Adjustment2 = Helper.FmlaLiteralValue(25000);
			Adjustment3 = Helper.FmlaLiteralValue(25000);
			Adjustment4 = Helper.FmlaLiteralValue(64977);
			SetLoadedAvLstValues(shape);
		}
	}
}
