/*
 * Stores the shape, clears shape.ᜀ().ᜀ(), sets adj1, adj2 and adj3 to one literal and then calls
 * SetLoadedAvLstValues; guide1 to guide21 stay 0.0.
 */
using NorvoZo.Drawing;

namespace	Presets
{
	class ThreeUniformAdjustmentShape : ShapeObject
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
		public ThreeUniformAdjustmentShape(NorvoZo.Drawing.Shape shape)
		{
			this.shape = shape;
			this.shape.ᜀ().ᜀ().Clear();
			// Each of the three gets 25000.0 through its own Helper.FmlaLiteralValue call, before
			// SetLoadedAvLstValues runs.
			this.adj1 = Helper.FmlaLiteralValue(25000.0);
			this.adj2 = Helper.FmlaLiteralValue(25000.0);
			this.adj3 = Helper.FmlaLiteralValue(25000.0);
			base.SetLoadedAvLstValues(this.shape);
		}
	}
}
