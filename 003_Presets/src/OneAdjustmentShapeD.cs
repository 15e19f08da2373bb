/*
 * Wraps a Shape, clears the ᜀ chain's object, sets Adjustment to 25000 and calls
 * SetLoadedAvLstValues; its ten Guide doubles start at 0.0.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class OneAdjustmentShapeD : ShapeObject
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


		public OneAdjustmentShapeD(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();

			Adjustment = Helper.FmlaLiteralValue(25000);
			SetLoadedAvLstValues(shape);
		}
	}
}
