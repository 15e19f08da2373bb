/*
 * Stores the Shape, then clears the ᜀ chain's object; no adjustments.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeP : ShapeObject
	{

		public PlainShapeP(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
