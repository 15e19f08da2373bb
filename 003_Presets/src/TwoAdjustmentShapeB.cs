/*
 * Wraps a Shape as a ShapeObject with two adjustment literals. The shape is stored, the ᜀ chain's
 * object cleared, and both literals assigned. SetLoadedAvLstValues then runs with that shape.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class TwoAdjustmentShapeB : ShapeObject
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
		double Guide37;
		double Guide38;
		double Guide39;
		double Guide40;
		double Guide41;
		double Guide42;
		double Guide43;


		public TwoAdjustmentShapeB(Shape sourceShape)
		{
			shape = sourceShape;

			// Clears before the literals are set, so both defaults survive construction.
			shape.ᜀ().ᜀ().Clear();

			// Adjustment1 is a negative literal, -20833, handed to Helper.FmlaLiteralValue as
			// written; this constructor does not check or clamp its sign.
			Adjustment1 = Helper.FmlaLiteralValue(-20833);
			// Adjustment2 is 62500; both values are in place before SetLoadedAvLstValues is
			// called.
			Adjustment2 = Helper.FmlaLiteralValue(62500);
			SetLoadedAvLstValues(shape);
		}
	}
}
