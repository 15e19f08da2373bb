/*
 * Stores the drawing shape, clears shape.ᜀ().ᜀ(), sets four literal values through
 * Helper.FmlaLiteralValue and then calls SetLoadedAvLstValues with the shape; its 27 guide doubles
 * stay 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class FourAdjustmentShape2 : ShapeObject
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
		private double	guide24;
		private double	guide25;
		private double	guide26;
		private double	guide27;
		public FourAdjustmentShape2(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			this.adj1 = Helper.FmlaLiteralValue(18515.0);
			this.adj2 = Helper.FmlaLiteralValue(18515.0);
			this.adj3 = Helper.FmlaLiteralValue(18515.0);
			// adj1 to adj3 share 18515.0, while adj4 alone is 48123.0.
			this.adj4 = Helper.FmlaLiteralValue(48123.0);
			// Called only after all four values are assigned.
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
