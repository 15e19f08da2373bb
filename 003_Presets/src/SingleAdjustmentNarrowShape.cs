/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), sets adj1 (the field used here, not adj) to 23520.0,
 * then calls SetLoadedAvLstValues with the shape; the twelve guide doubles remain 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class SingleAdjustmentNarrowShape : ShapeObject
	{
		private double	guide1;
		private double	guide2;
		private double	guide3;
		private double	guide4;
		private double	guide5;
		private double	guide6;
		private double	guide7;
		private double	guide8;
		private double	guide9;
		private double	guide10;
		private double	guide11;
		private double	guide12;
		public SingleAdjustmentNarrowShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			this.adj1 = Helper.FmlaLiteralValue(23520.0);
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
