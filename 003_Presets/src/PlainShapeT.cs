/*
 * Stores the Shape, then clears the ᜀ chain's object only.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeT : ShapeObject
	{

		public PlainShapeT(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
