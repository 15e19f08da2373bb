/*
 * Wraps a Shape as a ShapeObject with three adjustment literals and fifty-two Guide doubles that
 * start at 0.0. The constructor stores the shape, clears the object reached by the ᜀ chain,
 * assigns the literals, and calls SetLoadedAvLstValues only after all three are set.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class ThreeAdjustmentShapeG : ShapeObject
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
		double Guide44;
		double Guide45;
		double Guide46;
		double Guide47;
		double Guide48;
		double Guide49;
		double Guide50;
		double Guide51;
		double Guide52;


		public ThreeAdjustmentShapeG(Shape sourceShape)
		{
			shape = sourceShape;

			// Placed before the assignments, so the three defaults are set on an already cleared
			// state.
			shape.ᜀ().ᜀ().Clear();

			// The values run 25000, 50000, 12500: the second is double the first, and the third is
			// half the first.
			Adjustment1 = Helper.FmlaLiteralValue(25000);
			Adjustment2 = Helper.FmlaLiteralValue(50000);
			Adjustment3 = Helper.FmlaLiteralValue(12500);
			SetLoadedAvLstValues(shape);
		}
	}
}
