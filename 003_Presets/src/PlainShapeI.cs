/*
 * Stores the Shape and clears the ᜀ chain's object; its six Guide doubles start at 0.0.
 */
using NorvoZo.Drawing;

namespace Presets
{
	internal class PlainShapeI : ShapeObject
	{
		double Guide01;
		double Guide02;
		double Guide03;
		double Guide04;
		double Guide05;
		double Guide06;


		public PlainShapeI(Shape sourceShape)
		{
			shape = sourceShape;

			shape.ᜀ().ᜀ().Clear();
		}
	}
}
