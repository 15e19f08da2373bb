/*
 * Wraps a Shape, clears the object reached by the ᜀ chain, sets the single Adjustment member to
 * 25000, then calls SetLoadedAvLstValues.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class OneAdjustmentShape : ShapeObject
	{
		double Guide01;
		double Guide02;
		double Guide03;
		double Guide04;
		double Guide05;
		double Guide06;
		double Guide07;
		double Guide08;


		public OneAdjustmentShape(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();

			Adjustment = Helper.FmlaLiteralValue(25000);
			SetLoadedAvLstValues(shape);
		}
	}
}
