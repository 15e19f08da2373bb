/*
 * Stores the Shape and clears the ᜀ chain's object; no adjustments.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeD : ShapeObject
	{
		double Guide01;
		double Guide02;


		public PlainShapeD(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
