/*
 * Stores the Shape and clears the ᜀ chain's object, assigning no adjustments.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeR : ShapeObject
	{
		double Guide01;


		public PlainShapeR(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
