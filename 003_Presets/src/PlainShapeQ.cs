/*
 * Stores the Shape and clears the ᜀ chain's object; nothing more follows.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeQ : ShapeObject
	{
		double Guide01;


		public PlainShapeQ(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
