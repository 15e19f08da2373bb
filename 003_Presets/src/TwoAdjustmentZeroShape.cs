/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), sets two literal values and then calls
 * SetLoadedAvLstValues; its 23 guide doubles stay 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class TwoAdjustmentZeroShape : ShapeObject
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
		private double	guide16;
		private double	guide17;
		private double	guide18;
		private double	guide19;
		private double	guide20;
		private double	guide21;
		private double	guide22;
		private double	guide23;
		public TwoAdjustmentZeroShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			// adj1 is passed a literal 0.0 and still goes through Helper.FmlaLiteralValue like
			// every other value.
			this.adj1 = Helper.FmlaLiteralValue(0.0);
			// 1.62E+07 is exponent notation for 16200000.0.
			this.adj2 = Helper.FmlaLiteralValue(1.62E+07);
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
