/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), sets adj to 16667.0 and then calls SetLoadedAvLstValues;
 * its seven guide doubles stay 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class SingleAdjustmentSixthShape : ShapeObject
	{
		private double	guide1;
		private double	guide2;
		private double	guide3;
		private double	guide4;
		private double	guide5;
		private double	guide6;
		private double	guide7;
		public SingleAdjustmentSixthShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			this.adj = Helper.FmlaLiteralValue(16667.0);
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
