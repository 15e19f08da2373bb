/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), gives adj the literal 25000.0 and only then calls
 * SetLoadedAvLstValues with the shape; guide1 to guide9 stay at 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class SingleAdjustmentQuarterRoundShape : ShapeObject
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
		public SingleAdjustmentQuarterRoundShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			this.adj = Helper.FmlaLiteralValue(25000.0);
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
