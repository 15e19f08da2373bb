/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), then sets two literal values, adj1 and adj2, before
 * calling SetLoadedAvLstValues; guide1 to guide21 stay at 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class ThreeAdjustmentSplitShape : ShapeObject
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
		public ThreeAdjustmentSplitShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			// Only adj1 (16667.0) and adj2 (50000.0) are set here.
			this.adj1 = Helper.FmlaLiteralValue(16667.0);
			this.adj2 = Helper.FmlaLiteralValue(50000.0);
			// Runs after both values are stored.
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
