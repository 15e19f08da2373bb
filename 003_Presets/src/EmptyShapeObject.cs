/*
 * Keeps the passed shape and clears shape.ᜀ().ᜀ() without setting any values.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class EmptyShapeObject : ShapeObject
	{
		public EmptyShapeObject(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
		}
	}
}
