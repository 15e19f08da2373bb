/*
 * Wraps the given shape, clears shape.ᜀ().ᜀ(), assigns four literal values and finally passes the
 * shape to SetLoadedAvLstValues; guide1 to guide19 are left at 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class FourAdjustmentUniformShape : ShapeObject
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
		public FourAdjustmentUniformShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			this.adj1 = Helper.FmlaLiteralValue(25000.0);
			this.adj2 = Helper.FmlaLiteralValue(25000.0);
			this.adj3 = Helper.FmlaLiteralValue(25000.0);
			// adj1 to adj3 are all 25000.0; adj4 breaks the pattern with 64977.0.
			this.adj4 = Helper.FmlaLiteralValue(64977.0);
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
