/*
 * Stores the Shape and clears the ᜀ chain's object; it sets no adjustment values.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeO : ShapeObject
	{
		double Guide01;
		double Guide02;
		double Guide03;
		double Guide04;


		public PlainShapeO(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
