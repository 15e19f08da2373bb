/*
 * Stores the Shape and clears the ᜀ chain's object, with no adjustment step or
 * SetLoadedAvLstValues call.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeF : ShapeObject
	{
		double Guide01;
		double Guide02;
		double Guide03;
		double Guide04;
		double Guide05;
		double Guide06;


		public PlainShapeF(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
