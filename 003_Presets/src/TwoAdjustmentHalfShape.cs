/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), sets adj1 and adj2 both to 50000.0, then calls
 * SetLoadedAvLstValues; its ten guide doubles stay 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class TwoAdjustmentHalfShape : ShapeObject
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
		public TwoAdjustmentHalfShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			this.adj1 = Helper.FmlaLiteralValue(50000.0);
			this.adj2 = Helper.FmlaLiteralValue(50000.0);
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
