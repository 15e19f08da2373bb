/*
 * Wraps a Shape, clears the object reached by the ᜀ chain, assigns two adjustment literals, then
 * calls SetLoadedAvLstValues with the same shape.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class TwoAdjustmentShape : ShapeObject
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
		double Guide20;
		double Guide21;
		double Guide22;
		double Guide23;
		double Guide24;
		double Guide25;
		double Guide26;
		double Guide27;


		public TwoAdjustmentShape(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();

			// The two literals differ by a factor of six: 2700000 × 6 = 16200000. Both are set
			// before the final call.
			Adjustment1 = Helper.FmlaLiteralValue(2700000);
			Adjustment2 = Helper.FmlaLiteralValue(16200000);
			SetLoadedAvLstValues(shape);
		}
	}
}
