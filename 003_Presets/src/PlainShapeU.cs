/*
 * Stores the Shape and clears the ᜀ chain's object; no adjustments set.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeU : ShapeObject
	{
		double Guide01;
		double Guide02;


		public PlainShapeU(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
