/*
 * Wraps a Shape as a ShapeObject with two adjustment literals. The constructor stores the shape,
 * clears the object reached by the ᜀ chain, and assigns the literals. It then calls
 * SetLoadedAvLstValues.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class TwoAdjustmentShapeE : ShapeObject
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
		double Guide28;
		double Guide29;
		double Guide30;
		double Guide31;
		double Guide32;
		double Guide33;
		double Guide34;
		double Guide35;
		double Guide36;


		public TwoAdjustmentShapeE(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();

			// Adjustment1 is 6250.
			Adjustment1 = Helper.FmlaLiteralValue(6250);
			// Zero is passed through Helper.FmlaLiteralValue like any other literal, so
			// Adjustment2 holds an explicit 0 value rather than being left unassigned.
			Adjustment2 = Helper.FmlaLiteralValue(0);
			SetLoadedAvLstValues(shape);
		}
	}
}
