/*
 * Stores the Shape and clears the ᜀ chain's object, setting nothing else.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeV : ShapeObject
	{
		double Guide01;


		public PlainShapeV(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
