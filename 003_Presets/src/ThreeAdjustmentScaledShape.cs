/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), sets three literal values and then calls
 * SetLoadedAvLstValues; its 22 guide doubles remain 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class ThreeAdjustmentScaledShape : ShapeObject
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
		public ThreeAdjustmentScaledShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			this.adj1 = Helper.FmlaLiteralValue(23520.0);
			// All three values are tied to 23520.0: adj2 is a quarter of adj1 (5880) and adj3 is a
			// half (11760).
			this.adj2 = Helper.FmlaLiteralValue(5880.0);
			this.adj3 = Helper.FmlaLiteralValue(11760.0);
			// Called after all three values are stored.
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
