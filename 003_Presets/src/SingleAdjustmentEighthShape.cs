/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), sets the inherited adj to 8333.0 and then calls
 * SetLoadedAvLstValues; its nine guide doubles stay 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class SingleAdjustmentEighthShape : ShapeObject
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
		public SingleAdjustmentEighthShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			this.adj = Helper.FmlaLiteralValue(8333.0);
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
