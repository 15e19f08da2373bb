/*
 * Wraps a Shape, clears the ᜀ chain's object, sets Adjustment1 to 50000, then calls
 * SetLoadedAvLstValues on that shape.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class OneAdjustmentShapeB : ShapeObject
	{
		double Guide01;
		double Guide02;
		double Guide03;
		double Guide04;


		public OneAdjustmentShapeB(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();

			Adjustment1 = Helper.FmlaLiteralValue(50000);
			SetLoadedAvLstValues(shape);
		}
	}
}
