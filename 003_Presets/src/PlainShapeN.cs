/*
 * Stores the Shape and clears the ᜀ chain's object, setting nothing else.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeN : ShapeObject
	{
		double Guide01;


		public PlainShapeN(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
