/*
 * Stores the given shape and clears shape.ᜀ().ᜀ(); its four private guide doubles remain 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class BareGuideShapeTwo : ShapeObject
	{
		private double	guide1;
		private double	guide2;
		private double	guide3;
		private double	guide4;
		public BareGuideShapeTwo(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
		}
	}
}
