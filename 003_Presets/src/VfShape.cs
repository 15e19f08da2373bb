/*
 * Wraps a Shape, clears the ᜀ chain's object, sets AdjustmentVf to 105146 and SaveVF to true, then
 * calls SetLoadedAvLstValues.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class VfShape : ShapeObject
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


		public VfShape(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();

			AdjustmentVf = Helper.FmlaLiteralValue(105146);
			// Set before SetLoadedAvLstValues, so that call already sees SaveVF as true.
			SaveVF = true;
			SetLoadedAvLstValues(shape);
		}
	}
}
