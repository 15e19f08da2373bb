/*
 * Stores the Shape and clears the ᜀ chain's object; no adjustment values are assigned.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeG : ShapeObject
	{
		double Guide01;
		double Guide02;
		double Guide03;
		double Guide04;
		double Guide05;


		public PlainShapeG(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
