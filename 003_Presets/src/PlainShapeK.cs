/*
 * Stores the Shape and clears the ᜀ chain's object; it assigns no adjustment values.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeK : ShapeObject
	{
		double Guide01;
		double Guide02;
		double Guide03;
		double Guide04;
		double Guide05;


		public PlainShapeK(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
