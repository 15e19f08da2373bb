/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), sets two literal values and then calls
 * SetLoadedAvLstValues; its fifteen guide doubles stay 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class TwoAdjustmentEighthShape : ShapeObject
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
		public TwoAdjustmentEighthShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			// adj1 is 8333.0 and adj2 is 50000.0; both are in place before SetLoadedAvLstValues
			// runs.
			this.adj1 = Helper.FmlaLiteralValue(8333.0);
			this.adj2 = Helper.FmlaLiteralValue(50000.0);
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
