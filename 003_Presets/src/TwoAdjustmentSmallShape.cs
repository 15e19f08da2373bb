/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), sets adj1 and adj2 to 25000.0 each and then calls
 * SetLoadedAvLstValues; its thirteen guide doubles keep 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class TwoAdjustmentSmallShape : ShapeObject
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
		public TwoAdjustmentSmallShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			this.adj1 = Helper.FmlaLiteralValue(25000.0);
			this.adj2 = Helper.FmlaLiteralValue(25000.0);
			// Called only once both values are set.
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
