/*
 * Stores the Shape, then clears the ᜀ chain's object; nothing more.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeH : ShapeObject
	{
		double Guide01;
		double Guide02;


		public PlainShapeH(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
