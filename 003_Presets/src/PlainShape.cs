/*
 * Wraps a Shape and clears the object reached by the ᜀ chain; it sets no adjustment values.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShape : ShapeObject
	{
		double Guide01;
		double Guide02;
		double Guide03;
		double Guide04;
		double Guide05;
		double Guide06;
		double Guide07;
		double Guide08;


		public PlainShape(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
