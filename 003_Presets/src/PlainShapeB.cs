/*
 * Stores the Shape and clears the ᜀ chain's object, setting no adjustments.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeB : ShapeObject
	{
		double Guide01;
		double Guide02;
		double Guide03;
		double Guide04;


		public PlainShapeB(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
