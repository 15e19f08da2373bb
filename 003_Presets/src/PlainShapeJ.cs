/*
 * Stores the Shape and clears the ᜀ chain's object, nothing else.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeJ : ShapeObject
	{
		double Guide01;
		double Guide02;


		public PlainShapeJ(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
