/*
 * Stores the Shape, then clears the ᜀ chain's object only.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeC : ShapeObject
	{

		public PlainShapeC(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
