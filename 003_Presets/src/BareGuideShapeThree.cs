/*
 * Stores the given shape, then clears shape.ᜀ().ᜀ(); its four guide doubles keep their default
 * 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class BareGuideShapeThree : ShapeObject
	{
		private double	guide1;
		private double	guide2;
		private double	guide3;
		private double	guide4;
		public BareGuideShapeThree(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
		}
	}
}
