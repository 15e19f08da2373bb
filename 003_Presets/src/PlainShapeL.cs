/*
 * Stores the Shape, then clears the ᜀ chain's object; no adjustments.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeL : ShapeObject
	{
		double Guide01;


		public PlainShapeL(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
