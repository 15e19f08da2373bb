/*
 * Wraps a Shape, clears the ᜀ chain's object, sets both adjustments to 50000, then calls
 * SetLoadedAvLstValues.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class TwoAdjustmentShapeC : ShapeObject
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


		public TwoAdjustmentShapeC(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();

			// Both start at the same literal, 50000.
			Adjustment1 = Helper.FmlaLiteralValue(50000);
			Adjustment2 = Helper.FmlaLiteralValue(50000);
			SetLoadedAvLstValues(shape);
		}
	}
}
