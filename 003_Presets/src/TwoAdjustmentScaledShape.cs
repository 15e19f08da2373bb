/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), sets two literal values and calls SetLoadedAvLstValues
 * last; guide1 to guide15 stay 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class TwoAdjustmentScaledShape : ShapeObject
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
		private double	guide13;
		private double	guide14;
		private double	guide15;
		public TwoAdjustmentScaledShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			this.adj1 = Helper.FmlaLiteralValue(23520.0);
			// adj2 is exactly half of adj1: 23520 / 2 = 11760.
			this.adj2 = Helper.FmlaLiteralValue(11760.0);
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
