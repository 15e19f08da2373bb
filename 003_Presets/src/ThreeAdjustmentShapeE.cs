/*
 * Wraps a Shape as a ShapeObject with three adjustment literals. The shape is stored, the ᜀ
 * chain's object cleared, and the literals assigned. SetLoadedAvLstValues is called with the same
 * shape as the last step.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class ThreeAdjustmentShapeE : ShapeObject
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


		public ThreeAdjustmentShapeE(Shape sourceShape)
		{
			shape = sourceShape;

			// Comes before the literal assignments, so each new instance starts from a cleared
			// state and keeps its three defaults.
			shape.ᜀ().ᜀ().Clear();

			// Adjustment1 and Adjustment3 are 25000, and Adjustment2 at 50000 is twice each of
			// them.
			Adjustment1 = Helper.FmlaLiteralValue(25000);
			Adjustment2 = Helper.FmlaLiteralValue(50000);
			Adjustment3 = Helper.FmlaLiteralValue(25000);
			SetLoadedAvLstValues(shape);
		}
	}
}
