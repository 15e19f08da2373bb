/*
 * Follows the single-value preset flow, but assigns the member named Adjustment, not Adjustment1,
 * to 50000 before SetLoadedAvLstValues.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class OneAdjustmentShapeC : ShapeObject
	{
		double Guide01;
		double Guide02;
		double Guide03;
		double Guide04;
		double Guide05;
		double Guide06;
		double Guide07;


		public OneAdjustmentShapeC(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();

			Adjustment = Helper.FmlaLiteralValue(50000);
			SetLoadedAvLstValues(shape);
		}
	}
}
