using NorvoZo.Drawing;

namespace	Presets
{
	/// <summary>
	/// Binds and clears the shape; it defines no adjustments or guides of its own.
	/// </summary>
	class MinimalShapeObject : ShapeObject
	{
		public MinimalShapeObject(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
		}
	}
}
