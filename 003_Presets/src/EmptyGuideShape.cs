/*
 * Stores the given shape, then clears shape.ᜀ().ᜀ(); it declares no fields.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class EmptyGuideShape : ShapeObject
	{
		public EmptyGuideShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
		}
	}
}
