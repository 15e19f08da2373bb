/*
 * Wraps a Shape, clears the ᜀ chain's object, gives all three adjustments 50000, then calls
 * SetLoadedAvLstValues.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class ThreeAdjustmentShape2 : ShapeObject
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


		public ThreeAdjustmentShape2(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();

			// All three start equal at 50000, and SetLoadedAvLstValues runs only after the third
			// is assigned.
			Adjustment1 = Helper.FmlaLiteralValue(50000);
			Adjustment2 = Helper.FmlaLiteralValue(50000);
			Adjustment3 = Helper.FmlaLiteralValue(50000);
			SetLoadedAvLstValues(shape);
		}
	}
}
